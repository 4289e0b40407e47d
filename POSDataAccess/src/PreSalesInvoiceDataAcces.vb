' Writes and clears proforma sales invoices in two SQL Server tables: PreMasterInvoice holds
' invoice headers and SlavInvPre holds line items. The instance methods insert one header or one
' line per call from values the caller supplies. Each call opens a fresh connection from
' ConStr(False) and closes it before returning. The shared delete methods remove rows for a
' company and branch. The shared bulk method builds headers and lines from Hold_Table and
' SlaveTable rows for each Table_No in a given DataTable. Every method catches its own exceptions,
' so callers learn of failure only through the Boolean results, and the Sub reports nothing.
Imports System.Data.SqlClient


Public Class PreSalesInvoiceDataAcces
    ''' <summary>
    ''' The connection and command fields are shared by both instance methods and are replaced at
    ''' the start of each call, so one instance must not run AddNew_MasterInvoice and
    ''' AddNew_SalveInv at the same time.
    ''' </summary>
    Dim oSqlConnection As SqlConnection
    Dim oSqlCommand As SqlCommand
    Dim oSqlDataAdapter As SqlDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' Inserts one header row into PreMasterInvoice. Optional numeric arguments use -1 to mean "no
    ''' value" and optional string arguments use "-1"; either is written as NULL. Paid_Value,
    ''' Order_Type_No, Print_copy, dates, status, payment type, year, store, branch and company are
    ''' always bound as given. Returns True only when the INSERT completes without an exception; any
    ''' error is swallowed and yields False.
    ''' </summary>
    Function AddNew_MasterInvoice(ByVal Invoice_No As Integer, ByVal Sell_Date As Date, ByVal Sell_Time As Date, ByVal Print_copy As Integer, ByVal Cashier_No As Integer, ByVal point_No As Integer, ByVal Company_No As Integer, ByVal Branch_No As Integer, ByVal Store_No As Integer, ByVal Customer_No As Integer, ByVal Year As Integer, ByVal Paid_Value As Double, ByVal payment_type_No As Integer, ByVal Invoice_Status_No As Integer, ByVal Order_Type_No As Integer, ByVal Delivery_Man_No As Integer, ByVal Tax_free_Card_No As String, ByVal Gift_Card_No As String, ByVal Cheque_No As String, ByVal Capten_No As Integer, ByVal Delivery_Status_No As Integer, ByVal Payment_Value As Double, ByVal ReservationTable_ID As String) As Boolean

        oSqlConnection = New SqlConnection(ConStr(False))
        oSqlCommand = New SqlCommand

        oSqlCommand.CommandText = "INSERT INTO PreMasterInvoice (Invoice_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Customer_No, Year, payment_type_No, Invoice_Status_No, Delivery_Man_No, Capten_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Delivery_Status_No, Order_Type_No, Paid_Value,Payment_Value,ReservationTable_ID) VALUES     (@Invoice_No,@Sell_Date,@Sell_Time,@Print_copy,@Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@Customer_No,@Year,@payment_type_No,@Invoice_Status_No,@Delivery_Man_No,@Capten_No,@Tax_free_Card_No,@Gift_Card_No,@Cheque_No,@Delivery_Status_No,@Order_Type_No,@Paid_Value,@Payment_Value,@ReservationTable_ID)"
        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.Parameters.AddWithValue("@Paid_Value", Paid_Value)
        oSqlCommand.Parameters.AddWithValue("@Order_Type_No", Order_Type_No)
        oSqlCommand.Parameters.AddWithValue("@Print_copy", Print_copy)
        oSqlCommand.Parameters.AddWithValue("@Sell_Time", Sell_Time)
        oSqlCommand.Parameters.AddWithValue("@Sell_Date", Sell_Date)
        oSqlCommand.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        oSqlCommand.Parameters.AddWithValue("@Invoice_Status_No", Invoice_Status_No)
        oSqlCommand.Parameters.AddWithValue("@payment_type_No", payment_type_No)
        oSqlCommand.Parameters.AddWithValue("@Year", Year)
        oSqlCommand.Parameters.AddWithValue("@Store_No", Store_No)
        oSqlCommand.Parameters.AddWithValue("@Branch_No", Branch_No)
        oSqlCommand.Parameters.AddWithValue("@Company_No", Company_No)
        oSqlCommand.Parameters.AddWithValue("@Payment_Value", Payment_Value)
        ' ReservationTable_ID is a String compared with the number -1, so Visual Basic converts it
        ' for the comparison. A value equal to -1 stores NULL, and anything else is stored as the
        ' original string.
        If (ReservationTable_ID <> -1) Then
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", ReservationTable_ID)
        Else
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", DBNull.Value)
        End If

        If (Delivery_Status_No <> -1) Then
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", Delivery_Status_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", DBNull.Value)
        End If

        ' Cheque, gift card and tax-free card numbers are strings, so their sentinel is the text
        ' "-1". Any other string is stored unchanged.
        If (Cheque_No <> "-1") Then
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", Cheque_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", DBNull.Value)
        End If
        If (Gift_Card_No <> "-1") Then
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", Gift_Card_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", DBNull.Value)
        End If
        If (Tax_free_Card_No <> "-1") Then
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", Tax_free_Card_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", DBNull.Value)
        End If
        If (Capten_No <> -1) Then
            oSqlCommand.Parameters.AddWithValue("@Capten_No", Capten_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Capten_No", DBNull.Value)
        End If
        If (Delivery_Man_No <> -1) Then
            oSqlCommand.Parameters.AddWithValue("@Delivery_Man_No", Delivery_Man_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Delivery_Man_No", DBNull.Value)
        End If
        If (Customer_No <> -1) Then
            oSqlCommand.Parameters.AddWithValue("@Customer_No", Customer_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Customer_No", DBNull.Value)
        End If

        ' point_No only chooses between NULL and a value. The value actually bound is
        ' PosFromTxt(Company_No, Branch_No), not point_No itself. For example, point_No 3 stores
        ' whatever PosFromTxt returns, while point_No -1 stores NULL.
        If (point_No <> -1) Then
            oSqlCommand.Parameters.AddWithValue("@point_No", PosFromTxt(Company_No, Branch_No))
        Else
            oSqlCommand.Parameters.AddWithValue("@point_No", DBNull.Value)
        End If
        If (Cashier_No <> -1) Then
            oSqlCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Cashier_No", DBNull.Value)
        End If

        ' iResulte becomes True only after ExecuteNonQuery returns. A constraint violation or a
        ' connection failure therefore leaves it False.
        Dim iResulte As Boolean = False
        Try
            If (oSqlConnection.State = ConnectionState.Open) Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
            iResulte = True
        Catch ex As Exception
        Finally
            ' Finally closes the connection on both the success path and the error path. The
            ' command is disposed only after that close.
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
        Return iResulte
    End Function


    ''' <summary>
    ''' Inserts one line item into SlavInvPre. Every argument is an Object passed straight to
    ''' AddWithValue, and there is no -1 sentinel handling as in the header method. A missing column
    ''' must therefore arrive as DBNull.Value, because a parameter whose value is Nothing is treated
    ''' by ADO.NET as not supplied. Exceptions are caught and discarded, so the caller gets no
    ''' signal whether the row was stored.
    ''' </summary>
    Sub AddNew_SalveInv(ByVal iInv_No As Object, ByVal iItem_Barcode As Object, ByVal iPtoducts_Desc As Object, ByVal Sub_Cat_ID As Object, ByVal iUnit_Price As Object, ByVal iQty As Object, ByVal iService_Per As Object, ByVal iItem_Cost As Object, ByVal iDiscount_Per As Object, ByVal iTax_Per As Object, ByVal iserial As Object, ByVal Sell_Price As Object, ByVal IndexRow As Object, ByVal OfferPrice As Object, ByVal OfferQty As Object, ByVal CompID As Object, ByVal BranchID As Object)

        oSqlConnection = New SqlConnection(ConStr(False))
        oSqlCommand = New SqlCommand

        ' The statement text continues across a line break inside the string literal. The extra
        ' whitespace is harmless to SQL.
        oSqlCommand.CommandText = "INSERT   INTO  SlavInvPre(Sell_Price,Inv_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, 
        Service_Per,IndexRow,OfferPrice,OfferQty,CompID,BranchID) " &
                                   " VALUES (@Sell_Price,@Inv_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,
@IndexRow,@OfferPrice,@OfferQty,@CompID,@BranchID) "
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", Sell_Price)
        oSqlCommand.Parameters.AddWithValue("@Inv_No", iInv_No)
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
        oSqlCommand.Parameters.AddWithValue("@IndexRow", IndexRow)
        oSqlCommand.Parameters.AddWithValue("@OfferPrice", OfferPrice)
        oSqlCommand.Parameters.AddWithValue("@OfferQty", OfferQty)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            If (oSqlConnection.State = ConnectionState.Open) Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes every SlavInvPre line whose CompID and BranchID match. The function has no declared
    ''' return type, so it returns an Object holding a Boolean. ret starts as Nothing, which for
    ''' Boolean is False, and becomes True only if the DELETE runs. A DELETE that matches zero rows
    ''' still returns True.
    ''' </summary>
    Public Shared Function DeleteProformaSales(ByVal CompID As Object, ByVal BranchID As Object)
        Dim sqlcon As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim ret As Boolean = Nothing
        cmd.Connection = sqlcon
        cmd.CommandText = "DELETE FROM SlavInvPre where CompID = @CompID and BranchID = @BranchID  "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            If sqlcon.State = ConnectionState.Open Then
                sqlcon.Close()
            End If
            sqlcon.Open()
            cmd.ExecuteNonQuery()
            ret = True
        Catch
        Finally
            ' The connection is closed only if it is open, because Open itself may have been the
            ' step that threw.
            If sqlcon.State = ConnectionState.Open Then
                sqlcon.Close()
            End If
        End Try
        cmd.Dispose()
        sqlcon.Dispose()
        Return ret

    End Function


    ''' <summary>
    ''' Follows the same pattern as DeleteProformaSales but targets header rows in PreMasterInvoice,
    ''' filtered on its CompID and BranchID columns. Removing the lines and removing the headers are
    ''' separate calls; nothing here runs them together or in a set order.
    ''' </summary>
    Public Shared Function DeleteProformaMastaer(ByVal CompID As Object, ByVal BranchID As Object)
        Dim sqlcon As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim ret As Boolean = Nothing
        cmd.Connection = sqlcon
        cmd.CommandText = "DELETE FROM PreMasterInvoice  where CompID = @CompID and BranchID = @BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            If sqlcon.State = ConnectionState.Open Then
                sqlcon.Close()
            End If
            sqlcon.Open()
            cmd.ExecuteNonQuery()
            ret = True
        Catch
        Finally
            If sqlcon.State = ConnectionState.Open Then
                sqlcon.Close()
            End If
        End Try
        cmd.Dispose()
        sqlcon.Dispose()
        Return ret

    End Function


    ''' <summary>
    ''' Copies held tables into the proforma tables. For each row of dT with a Table_No, it reads
    ''' the matching Hold_Table record and its SlaveTable lines. It then inserts one
    ''' PreMasterInvoice header and one SlavInvPre row per line, skipping any table already present
    ''' as a header. There is no transaction, so if an exception occurs partway, rows inserted
    ''' earlier stay. The method then returns False.
    ''' </summary>
    Public Shared Function InsertDataFromSlaveTableToPreInvoice(ByVal dT As DataTable, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Try
            For Each row As DataRow In dT.Rows
                Dim holdNumber As Integer = 0
                ' Rows whose Table_No is NULL are skipped without any database access.
                If Not IsDBNull(row("Table_No")) Then
                    holdNumber = Convert.ToInt32(row("Table_No"))
                Else
                    Continue For
                End If

                Dim dtHoldTable As New DataTable

                Using sqlcon As New SqlConnection(ConStr(False))
                    ' Only the first matching hold record is used. It is filtered by the method's
                    ' BranchID argument, not by the row's data.
                    Dim sqHoldTable As New SqlCommand("SELECT TOP 1 * FROM Hold_Table WHERE Hold_Number = @HoldNumber and BranchID = @BranchID ", sqlcon)
                    sqHoldTable.Parameters.AddWithValue("@HoldNumber", holdNumber)
                    sqHoldTable.Parameters.AddWithValue("@BranchID", BranchID)
                    Dim sqlAdapter As New SqlDataAdapter(sqHoldTable)
                    sqlAdapter.Fill(dtHoldTable)
                End Using

                Dim Count As Integer = 0
                Using sqlcon As New SqlConnection(ConStr(False))
                    ' Acts as a duplicate guard: if a header already exists with Invoice_No equal
                    ' to the hold number and Branch_No equal to BranchID, the whole table is
                    ' skipped, lines included. For example, running the method twice with Table_No
                    ' 7 finds Count 1 on the second pass and inserts nothing. Continue For inside
                    ' the Using block still disposes the connection.
                    Dim sqlCmd As New SqlCommand("SELECT COUNT(*) FROM PreMasterInvoice WHERE Invoice_No = @holdNumber and Branch_No = @BranchID ", sqlcon)
                    sqlCmd.Parameters.AddWithValue("@HoldNumber", holdNumber)
                    sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
                    sqlcon.Open()
                    Count = CInt(sqlCmd.ExecuteScalar())
                    If Count > 0 Then
                        Continue For
                    End If
                End Using

                ' This check comes after the duplicate check, so a table with no hold record still
                ' costs both queries before being skipped.
                If dtHoldTable.Rows.Count = 0 Then
                    Continue For
                Else
                    Dim firstRow As DataRow = dtHoldTable.Rows(0)

                    ' A NULL HoldTime falls back to the current time. Sell_Date keeps only the
                    ' date part. Sell_Time becomes 24-hour text, so a hold at 2:05:09 PM gives
                    ' "14:05:09". Year is taken from Sell_Date.
                    Dim myHoldTime As DateTime = If(IsDBNull(firstRow("HoldTime")), DateTime.Now, Convert.ToDateTime(firstRow("HoldTime")))
                    Dim Sell_Date As Date = myHoldTime.Date
                    Dim Sell_Time As String = myHoldTime.ToString("HH:mm:ss")
                    Dim Year As Integer = Sell_Date.Year
                    ' A NULL cashier, point, company, branch or customer becomes 0 here.
                    ' AddNew_MasterInvoice instead stores NULL for its -1 sentinel.
                    Dim CasheerNo As Integer = If(IsDBNull(firstRow("CasheerNo")), 0, Convert.ToInt32(firstRow("CasheerNo")))
                    Dim PointNo As Integer = If(IsDBNull(firstRow("PointNo")), 0, Convert.ToInt32(firstRow("PointNo")))
                    Dim CompID1 As Integer = If(IsDBNull(firstRow("CompID")), 0, Convert.ToInt32(firstRow("CompID")))
                    Dim BranchID1 As Integer = If(IsDBNull(firstRow("BranchID")), 0, Convert.ToInt32(firstRow("BranchID")))
                    ' Store, invoice status and payment type are fixed at 1, and print copy is
                    ' fixed at 0, for every header built by this method.
                    Dim Store_No As Integer = 1
                    Dim CustomerID As Integer = If(IsDBNull(firstRow("CustomerID")), 0, Convert.ToInt32(firstRow("CustomerID")))
                    Dim Invoice_Status_No As Integer = 1
                    Dim Print_copy As Integer = 0
                    Dim Payment_Type As Integer = 1
                    ' Nothing assigned to a Decimal is 0, so both Paid_Value and Payment_Value are
                    ' stored as 0.
                    Dim Paid_Value As Decimal = Nothing
                    Dim Payment_Value As Decimal = Nothing

                    ' Insert into PreMasterInvoice
                    Using sqlcon As New SqlConnection(ConStr(False))
                        sqlcon.Open()
                        ' The header's Company_No and Branch_No come from the hold record
                        ' (CompID1, BranchID1), not from the method's arguments. Columns such as
                        ' Delivery_Man_No and Order_Type_No are not supplied by this INSERT.
                        Dim sqQuery As String = "
                    INSERT INTO PreMasterInvoice (
                        Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No,
                        Branch_No, Store_No, Customer_No, Year, payment_type_No, Invoice_Status_No,
                        Paid_Value, Payment_Value, Invoice_No
                    )
                    VALUES (
                        @Sell_Date, @Sell_Time, @Print_copy, @Cashier_No, @Point_No, @Company_No,
                        @Branch_No, @Store_No, @Customer_No, @Year, @Payment_Type, @Invoice_Status_No,
                        @Paid_Value, @Payment_Value, @Invoice_No
                    )"
                        Dim sqlCmd As New SqlCommand(sqQuery, sqlcon)
                        sqlCmd.Parameters.AddWithValue("@Sell_Date", Sell_Date)
                        sqlCmd.Parameters.AddWithValue("@Sell_Time", Sell_Time)
                        sqlCmd.Parameters.AddWithValue("@Print_copy", Print_copy)
                        sqlCmd.Parameters.AddWithValue("@Cashier_No", CasheerNo)
                        sqlCmd.Parameters.AddWithValue("@Point_No", PointNo)
                        sqlCmd.Parameters.AddWithValue("@Company_No", CompID1)
                        sqlCmd.Parameters.AddWithValue("@Branch_No", BranchID1)
                        sqlCmd.Parameters.AddWithValue("@Store_No", Store_No)
                        sqlCmd.Parameters.AddWithValue("@Customer_No", CustomerID)
                        sqlCmd.Parameters.AddWithValue("@Year", Year)
                        sqlCmd.Parameters.AddWithValue("@Payment_Type", Payment_Type)
                        sqlCmd.Parameters.AddWithValue("@Invoice_Status_No", Invoice_Status_No)
                        sqlCmd.Parameters.AddWithValue("@Paid_Value", Paid_Value)
                        sqlCmd.Parameters.AddWithValue("@Payment_Value", Payment_Value)
                        ' Invoice_No is set to the hold number. This ties the header to the lines,
                        ' whose Inv_No comes from SlaveTable.Table_No, and that equals the hold
                        ' number because of the query filter.
                        sqlCmd.Parameters.AddWithValue("@Invoice_No", holdNumber)
                        sqlCmd.ExecuteNonQuery()
                    End Using

                    ' Insert into SlavInvPre
                    Dim dtSlaveTable As New DataTable
                    Using sqlcon As New SqlConnection(ConStr(False))
                        Dim sqlSlaveCommand As New SqlCommand("SELECT  * FROM SlaveTable WHERE Table_No = @HoldNumber and BranchID = @BranchID", sqlcon)
                        sqlSlaveCommand.Parameters.AddWithValue("@BranchID", BranchID)
                        sqlSlaveCommand.Parameters.AddWithValue("@HoldNumber", holdNumber)
                        Dim sqlAdapter As New SqlDataAdapter(sqlSlaveCommand)
                        sqlAdapter.Fill(dtSlaveTable)
                    End Using

                    ' The header has already been inserted at this point. A table with no lines
                    ' therefore leaves a header with no lines, and the duplicate guard skips that
                    ' table on later runs.
                    If dtSlaveTable.Rows.Count = 0 Then
                        Continue For
                    Else
                        For i = 0 To dtSlaveTable.Rows.Count - 1
                            Dim rowA As DataRow = dtSlaveTable.Rows(i)
                            ' Each column keeps DBNull when the source is NULL; otherwise it is
                            ' converted. Prices, quantities and percentages become Decimal,
                            ' identifiers become Int32, serial becomes Boolean, and barcode and
                            ' description pass through as read.
                            Dim SeLLPrice As Object = If(IsDBNull(rowA("Sell_Price")), DBNull.Value, Convert.ToDecimal(rowA("Sell_Price")))
                            Dim InvNo As Object = If(IsDBNull(rowA("Table_No")), DBNull.Value, Convert.ToInt32(rowA("Table_No")))
                            Dim ItemBarcode As Object = If(IsDBNull(rowA("Item_Barcode")), DBNull.Value, rowA("Item_Barcode"))
                            Dim UnitPrice As Object = If(IsDBNull(rowA("Unit_Price")), DBNull.Value, Convert.ToDecimal(rowA("Unit_Price")))
                            Dim Qty As Object = If(IsDBNull(rowA("Qty")), DBNull.Value, Convert.ToDecimal(rowA("Qty")))
                            Dim ItemCost As Object = If(IsDBNull(rowA("Item_Cost")), DBNull.Value, Convert.ToDecimal(rowA("Item_Cost")))
                            Dim DiscountPer As Object = If(IsDBNull(rowA("Discount_Per")), DBNull.Value, Convert.ToDecimal(rowA("Discount_Per")))
                            Dim TaxPer As Object = If(IsDBNull(rowA("Tax_Per")), DBNull.Value, Convert.ToDecimal(rowA("Tax_Per")))
                            Dim sserial As Object = If(IsDBNull(rowA("serial")), DBNull.Value, Convert.ToBoolean(rowA("serial")))
                            Dim SubCatID As Object = If(IsDBNull(rowA("Sub_Cat_ID")), DBNull.Value, Convert.ToInt32(rowA("Sub_Cat_ID")))
                            Dim ProductsDesc As Object = If(IsDBNull(rowA("Ptoducts_Desc")), DBNull.Value, rowA("Ptoducts_Desc"))
                            Dim ServicePer As Object = If(IsDBNull(rowA("Service_Per")), DBNull.Value, Convert.ToDecimal(rowA("Service_Per")))
                            Dim IndexRow As Object = If(IsDBNull(rowA("IndexRow")), DBNull.Value, Convert.ToInt32(rowA("IndexRow")))
                            Dim OfferPrice As Object = If(IsDBNull(rowA("OfferPrice")), DBNull.Value, Convert.ToDecimal(rowA("OfferPrice")))
                            Dim OfferQty As Object = If(IsDBNull(rowA("OfferQty")), DBNull.Value, Convert.ToDecimal(rowA("OfferQty")))

                            ' Each line opens and closes its own connection, so a table with n
                            ' lines makes n separate round trips for the inserts.
                            Using sqlcon As New SqlConnection(ConStr(False))
                                sqlcon.Open()
                                Dim sqQuery As String = "
                    INSERT INTO SlavInvPre (
                        Sell_Price, Inv_No, Item_Barcode, Unit_Price, Qty, Item_Cost,
                        Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per,
                        IndexRow, OfferPrice, OfferQty,CompID,BranchID
                    )
                    VALUES (
                        @Sell_Price, @Inv_No, @Item_Barcode, @Unit_Price, @Qty, @Item_Cost,
                        @Discount_Per, @Tax_Per, @serial, @Sub_Cat_ID, @Ptoducts_Desc, @Service_Per,
                        @IndexRow, @OfferPrice, @OfferQty,@CompID,@BranchID
                    )"
                                Dim sqlCmd As New SqlCommand(sqQuery, sqlcon)
                                sqlCmd.Parameters.AddWithValue("@Sell_Price", SeLLPrice)
                                sqlCmd.Parameters.AddWithValue("@Inv_No", InvNo)
                                sqlCmd.Parameters.AddWithValue("@Item_Barcode", ItemBarcode)
                                sqlCmd.Parameters.AddWithValue("@Unit_Price", UnitPrice)
                                sqlCmd.Parameters.AddWithValue("@Qty", Qty)
                                sqlCmd.Parameters.AddWithValue("@Item_Cost", ItemCost)
                                sqlCmd.Parameters.AddWithValue("@Discount_Per", DiscountPer)
                                sqlCmd.Parameters.AddWithValue("@Tax_Per", TaxPer)
                                sqlCmd.Parameters.AddWithValue("@serial", sserial)
                                sqlCmd.Parameters.AddWithValue("@Sub_Cat_ID", SubCatID)
                                sqlCmd.Parameters.AddWithValue("@Ptoducts_Desc", ProductsDesc)
                                sqlCmd.Parameters.AddWithValue("@Service_Per", ServicePer)
                                sqlCmd.Parameters.AddWithValue("@IndexRow", IndexRow)
                                sqlCmd.Parameters.AddWithValue("@OfferPrice", OfferPrice)
                                sqlCmd.Parameters.AddWithValue("@OfferQty", OfferQty)
                                ' Lines take CompID and BranchID from the method arguments, so
                                ' DeleteProformaSales with the same pair removes them. The header,
                                ' by contrast, carries the hold record's values.
                                sqlCmd.Parameters.AddWithValue("@CompID", CompID)
                                sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
                                sqlCmd.ExecuteNonQuery()
                            End Using
                        Next i
                    End If
                End If
            Next row
            ' True is returned once the loop finishes, even if every row was skipped.
            Return True
        Catch ex As Exception
            ' The message goes only to debug output. Execution then leaves the function without a
            ' Return, so the Boolean result is its default, False.
            Debug.Print(ex.Message)

        End Try
    End Function


End Class
