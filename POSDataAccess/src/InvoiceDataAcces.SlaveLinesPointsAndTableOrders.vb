' Data access for a point-of-sale invoice, working with SQL Server. It writes invoice lines,
' expands a sold product into its component materials and lowers their stock, deducts gift-voucher
' balances, adds to point-card totals, and keeps table and hold order records (counting, next
' numbers, deletes). Instance methods share the fields oSqlConnection, tra, oSqlCommand, _CompID
' and _BranchID. The transactional ones expect the caller to have opened oSqlConnection and begun
' tra on it first. Shared methods build their own connection from SharedModule.ConStr and close it
' before returning, so they run outside any caller transaction.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class InvoiceDataAcces
    ''' <summary>
    ''' For each sub-product row of P_ID, this writes an alternative line to the invoice, lowers
    ''' that component's stock in StoreNo, and then recurses with the multiplied quantity. For
    ''' example, if A uses 2 of B, B uses 3 of C, and Qty is 4, then B drops by 8 and C by 24.
    ''' Recursion ends only at a product with no sub-product rows, so the related-material data must
    ''' hold no cycle. Everything runs on oSqlConnection inside tra.
    ''' </summary>
    Private Sub GetRelatedMaterialOfProduct(P_ID As String, Invoice_No As String, Qty As Double, StoreNo As Integer)

        Try
            Dim dt_SubProduct As DataTable = RelatedMaterialOfProductDataAcces.GetSubProductOnOpenConniction(oSqlConnection, tra, P_ID, _CompID, _BranchID)

            If dt_SubProduct.Rows.Count <> 0 Then
                For I As Integer = 0 To dt_SubProduct.Rows.Count - 1
                    ' Rows(0) assumes the component barcode exists in the product data. If it does
                    ' not, the exception reaches the outer Catch and is rethrown.
                    Dim AltrativProduct As DataTable = ProductData.SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(oSqlConnection, tra, dt_SubProduct.Rows(I)("Barcod_Altrat"), _CompID, _BranchID)
                    Dim Tax_Value = ""
                    ' A stored Tax of -1 is passed on as 0. Any other value is passed through
                    ' unchanged.
                    If (AltrativProduct.Rows(0)("Tax") <> -1) Then
                        Tax_Value = AltrativProduct.Rows(0)("Tax")
                    Else
                        Tax_Value = 0
                    End If
                    ' A failure to add the alternative line is ignored here. The stock reduction
                    ' and the recursion below still run for this component.
                    Try
                        RelatedMaterialOfProductDataAcces.addAltrativProduct(Invoice_No, AltrativProduct.Rows(0)("P_Barcode"), AltrativProduct.Rows(0)("P_Unit_No"), dt_SubProduct.Rows(I)("Quntity") * Qty, AltrativProduct.Rows(0)("P_Cost"), Tax_Value, True, AltrativProduct.Rows(0)("P_ADesc"), AltrativProduct.Rows(0)("P_Services"), AltrativProduct.Rows(0)("P_SubCat_No"), AltrativProduct.Rows(0)("P_Price1"), P_ID, oSqlConnection, tra, _CompID, _BranchID)

                    Catch ex As Exception

                    End Try

                    ' The component's per-unit quantity times the parent quantity is the amount
                    ' taken from stock.
                    ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(dt_SubProduct.Rows(I)("Barcod_Altrat"), dt_SubProduct.Rows(I)("Quntity") * Qty, oSqlConnection, tra, StoreNo, _CompID, _BranchID)
                    ' The multiplied quantity becomes the child's Qty, so the quantities compound
                    ' down each level.
                    GetRelatedMaterialOfProduct(dt_SubProduct.Rows(I)("Barcod_Altrat"), Invoice_No, dt_SubProduct.Rows(I)("Quntity") * Qty, StoreNo)

                Next
            End If


        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its stack trace, so the caller can
            ' roll back tra.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one invoice line into SlaveInv on oSqlConnection within tra. It returns 1 on
    ''' success. On any failure it returns 0 and prints the message to debug output instead of
    ''' throwing, so callers must check the result. The parameters are untyped, so AddWithValue
    ''' picks each SQL type from the runtime value passed.
    ''' </summary>
    Public Function AddNew_SalveInv(iInv_No, iItem_Barcode, iPtoducts_Desc, Sub_Cat_ID, iUnit_Price, iQty, iService_Per, iItem_Cost, iDiscount_Per, iTax_Per, iserial, Sell_Price, IndexRow, POSNo, BranchNo, OfferQty, OfferPrice, CustomerCarNumber, CompID, BranchID, Optional IsMulti = -1) As Integer

        ' oSqlCommand is a shared field, replaced on each call and disposed in Finally, so two of
        ' these methods must not run at once on the same instance.
        oSqlCommand = New SqlCommand
        oSqlCommand.CommandText = "INSERT INTO  SlaveInv(Sell_Price, Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per, IndexRow, OfferQty, OfferPrice, Cust_CarNumber,CompID) " & _
                                  " VALUES (@Sell_Price,@Inv_No,@POSNo,@BranchNo,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@IndexRow,@OfferQty,@OfferPrice,@Cust_CarNumber,@CompID) "
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", Sell_Price)
        oSqlCommand.Parameters.AddWithValue("@Cust_CarNumber", CustomerCarNumber)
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
        oSqlCommand.Parameters.AddWithValue("@POSNo", POSNo)
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Parameters.AddWithValue("@OfferQty", OfferQty)
        oSqlCommand.Parameters.AddWithValue("@OfferPrice", OfferPrice)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        Dim Succeeded As Integer = 0
        Try

            ' The command must carry tra. SqlClient refuses to run a command without it on a
            ' connection that has a pending transaction.
            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            Succeeded = 1
        Catch ex As Exception
            Debug.Print(ex.Message)
            Succeeded = 0
        Finally
            oSqlCommand.Dispose()
        End Try

        Return Succeeded
    End Function
    ''' <summary>
    ''' Works like AddNew_SalveInv, but writes to SlaveInvTemp, which has no CompID column. A
    ''' failure only returns 0, with nothing printed.
    ''' </summary>
    Public Function AddNew_SalveInvTemp(iInv_No, iItem_Barcode, iPtoducts_Desc, Sub_Cat_ID, iUnit_Price, iQty, iService_Per, iItem_Cost, iDiscount_Per, iTax_Per, iserial, Sell_Price, IndexRow, POSNo, BranchNo, OfferQty, OfferPrice, CustomerCarNumber) As Integer

        oSqlCommand = New SqlCommand
        oSqlCommand.CommandText = "INSERT   INTO  SlaveInvTemp(Sell_Price,Inv_No,POSNo,BranchNo, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per,IndexRow,OfferQty,OfferPrice,Cust_CarNumber) " & _
                                  " VALUES (@Sell_Price,@Inv_No,@POSNo,@BranchNo,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@IndexRow,@OfferQty,@OfferPrice,@Cust_CarNumber) "
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", Sell_Price)
        oSqlCommand.Parameters.AddWithValue("@Cust_CarNumber", CustomerCarNumber)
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
        oSqlCommand.Parameters.AddWithValue("@POSNo", POSNo)
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Parameters.AddWithValue("@OfferQty", OfferQty)
        oSqlCommand.Parameters.AddWithValue("@OfferPrice", OfferPrice)

        Dim Succeeded As Integer = 0
        Try

            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            Succeeded = 1
        Catch ex As Exception
            Succeeded = 0
        Finally
            oSqlCommand.Dispose()
        End Try

        Return Succeeded
    End Function
    ''' <summary>
    ''' Counts every SlaveDTable row, with no company or branch filter, as column OrdersNo of a
    ''' one-row table. Fill opens and closes the closed connection itself. On an error the table
    ''' comes back with no rows, so callers should check Rows.Count before reading it.
    ''' </summary>
    Public Shared Function CheckOrders() As DataTable


        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim da As SqlDataAdapter
        Dim Dis As New DataTable

        Try
            cmd = New SqlCommand
            da = New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandText = " select isnull(count(Table_No),0) as OrdersNo from SlaveDTable "
            da.SelectCommand = cmd
            If con.State = ConnectionState.Open Then con.Close()
            da.Fill(Dis)
        Catch

        Finally
        End Try
        cmd.Dispose()
        Return Dis
    End Function
    ''' <summary>
    ''' Subtracts GiftValue from the voucher's CurrentValue inside the given transaction. The tra
    ''' argument here is used instead of the field of the same name. The arithmetic is done in SQL,
    ''' so it acts on the stored balance at the moment of the update. The statement sets no lower
    ''' bound on CurrentValue. An unknown barcode updates no row and raises no error.
    ''' </summary>
    Public Sub UpdateGiftValue(GiftId, GiftValue, tra)
        oSqlCommand = New SqlCommand

        oSqlCommand.CommandText = "UPDATE Gift_Voucher Set " & _
                                  "CurrentValue = CurrentValue - @CurrentValue " & _
                                     "WHERE (Gift_Barcode = @Gift_ID)"

        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@CurrentValue", GiftValue)
        oSqlCommand.Parameters.AddWithValue("@Gift_ID", GiftId)

        Try

            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' The original error is replaced by a fixed "Save Failed" message, so its details do
            ' not reach the caller.
            Throw New Exception("Save Failed")
        Finally
            oSqlCommand.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Adds TotalOfPoint to the card, or creates the card row if none exists, within the caller's
    ''' connection and transaction. A NULL stored total counts as 0. For example, a card holding 10
    ''' plus "5" becomes 15, and a new card starts at 5. The points arrive as a string and are
    ''' converted by SQL Server, so a non-numeric value fails the save.
    ''' </summary>
    Public Shared Sub UpdateCustomerPoints(PointCardNo As String, TotalOfPoint As String, conn As SqlConnection, tra As SqlTransaction, TotalOfPointWithoutTax As String, ActiveCustPoint As Boolean)
        Dim Identifier As Boolean = False
        Dim Dis As New DataSet
        Dim cmd = New SqlCommand
        Dim da = New SqlDataAdapter
        cmd.Connection = conn
        Dim selStmt As String = String.Empty
        selStmt = "If (Select Count(*) FROM PointCard WHERE (PointCardNo = @PointCardNo) ) > 0 BEGIN UPDATE PointCard Set TotalOfPoint = ISNULL(TotalOfPoint,0) + @TotalOfPoint WHERE (PointCardNo = @PointCardNo) End Else BEGIN INSERT INTO PointCard(PointCardNo,TotalOfPoint) VALUES (@PointCardNo,@TotalOfPoint) End"

        cmd.CommandText = selStmt
        cmd.Parameters.AddWithValue("@PointCardNo", PointCardNo)
        cmd.Parameters.AddWithValue("@TotalOfPoint", TotalOfPoint)
        da.SelectCommand = cmd
        Try
            cmd.Transaction = tra
            cmd.ExecuteNonQuery()
            Identifier = True
        Catch ex As Exception
            Throw New Exception("Save Failed")
        Finally
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same insert-or-add on its own connection, outside any transaction, with the points
    ''' typed as Decimal. It returns False on failure instead of throwing. A negative TotalOfPoint
    ''' lowers the total: 15 plus -5 leaves 10.
    ''' </summary>
    Public Shared Function UpdateCustomerPoints_PointsBack(PointCardNo As String, TotalOfPoint As Decimal) As Boolean
        Dim Identifier As Boolean = True
        Dim Dis As New DataSet
        Dim cmd = New SqlCommand
        Dim da = New SqlDataAdapter
        Dim conn As New SqlConnection(SharedModule.ConStr)
        cmd.Connection = conn
        Dim selStmt As String = String.Empty
        selStmt = "IF (SELECT COUNT(*) FROM PointCard WHERE PointCardNo = @PointCardNo) > 0 BEGIN UPDATE PointCard SET TotalOfPoint = ISNULL(TotalOfPoint, 0) + @TotalOfPoint WHERE PointCardNo = @PointCardNo END ELSE BEGIN INSERT INTO PointCard(PointCardNo, TotalOfPoint) VALUES (@PointCardNo, @TotalOfPoint) END"
        cmd.CommandText = selStmt
        cmd.Parameters.AddWithValue("@PointCardNo", PointCardNo)
        cmd.Parameters.Add("@TotalOfPoint", SqlDbType.Decimal).Value = TotalOfPoint
        da.SelectCommand = cmd
        Try
            conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Identifier = False
        Finally
            cmd.Dispose()
            conn.Close()
        End Try
        Return Identifier
    End Function
    ''' <summary>
    ''' Returns how many SlaveTable rows belong to the table, which is 0 for an empty table. It also
    ''' returns 0 if the query fails, since v keeps its default.
    ''' </summary>
    Public Function GetTableOrders(TabelNumber As Integer) As Integer
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd = New SqlCommand
        cmd.CommandText = "Select ISNULL(count(Table_No), 0)  As MaxOrderNo FROM SlaveTable WHERE (Table_No = @Table_No)"
        cmd.Parameters.AddWithValue("@Table_No", TabelNumber)
        cmd.Connection = con
        Dim v As Integer
        Try
            If con.State = ConnectionState.Open Then con.Close()
            con.Open()
            v = cmd.ExecuteScalar
        Catch
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return v
    End Function

    ''' <summary>
    ''' Returns the highest Hold_Number at or above BlackStart, or BlackStart-1 when there is none,
    ''' so adding 1 gives the next free number. With BlackStart 500 and holds 500 and 501 it returns
    ''' 501; with no such holds it returns 499. A failed query returns 0.
    ''' </summary>
    Public Function GetTableOrdersBlack(BlackStart As Integer) As Integer
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd = New SqlCommand
        cmd.CommandText = "Select ISNULL(max(Hold_Number),@BlackStart-1)  As MaxOrderNo FROM Hold_Table WHERE (Hold_Number >= @BlackStart)"
        cmd.Parameters.AddWithValue("@BlackStart", BlackStart)
        cmd.Connection = con
        Dim v As Integer
        Try
            If con.State = ConnectionState.Open Then con.Close()
            con.Open()
            v = cmd.ExecuteScalar
        Catch
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return v
    End Function

    ''' <summary>
    ''' CallCenter picks SlaveDTable instead of SlaveTable, and both queries are limited to the
    ''' given branch and company. There is no Try, so a database error propagates to the caller.
    ''' </summary>
    Public Sub DeleteTableOrders(TabelNumber As Integer, BranchID As Integer, CompID As Integer, Optional CallCenter As Boolean = False)

        oSqlCommand = New SqlCommand
        oSqlCommand.Connection = oSqlConnection
        Dim Query As String = ""
        If Not CallCenter Then
            Query = "DELETE FROM SlaveTable WHERE (Table_No = @Table_No) and BranchID=@BranchID and CompID=@CompID "
        Else
            Query = "DELETE FROM SlaveDTable WHERE (Table_No = @Table_No) and BranchID=@BranchID and CompID=@CompID  "
        End If
        oSqlCommand.CommandText = Query

        oSqlCommand.Parameters.AddWithValue("@Table_No", TabelNumber)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        ' Closing an open oSqlConnection rolls back any pending transaction on it. For that reason
        ' this method should not be called while tra is in progress.
        If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()

        oSqlConnection.Open()
        oSqlCommand.ExecuteNonQuery()
        oSqlConnection.Close()
        oSqlCommand.Dispose()

    End Sub
    ''' <summary>
    ''' Does the same as DeleteTableOrders with CallCenter True, but the argument order here is
    ''' CompID, then BranchID.
    ''' </summary>
    Public Sub DeleteDTableOrders(TabelNumber As Integer, CompID As Integer, BranchID As Integer)
        oSqlCommand = New SqlCommand
        oSqlCommand.Connection = oSqlConnection
        Dim Query As String = ""

        Query = "DELETE FROM SlaveDTable WHERE (Table_No = @Table_No) and CompID=@CompID and BranchID=@BranchID"

        oSqlCommand.CommandText = Query

        oSqlCommand.Parameters.AddWithValue("@Table_No", TabelNumber)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)

        If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()

        oSqlConnection.Open()
        oSqlCommand.ExecuteNonQuery()
        oSqlConnection.Close()
        oSqlCommand.Dispose()

    End Sub
    ''' <summary>
    ''' Removes every TempSlaveTable row of the table, across all its order numbers and with no
    ''' company filter. Errors propagate after the connection is closed.
    ''' </summary>
    Public Shared Sub DeleteTempTableOrders(TabelNumber As Integer)
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd = New SqlCommand

        cmd.Connection = con
        cmd.CommandText = "DELETE FROM TempSlaveTable WHERE (Table_No = @Table_No)"
        cmd.Parameters.AddWithValue("@Table_No", TabelNumber)

        If con.State = ConnectionState.Open Then con.Close()

        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Finally
            con.Close()
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the table's order of that number; order numbers start again at 1 on each table
    ''' (GetMaxOrderNo), so another table's order of the same number stays.
    ''' </summary>
    Public Shared Sub DeleteOrders(TabelNumber As Integer, OrderNo As Integer)
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        cmd = New SqlCommand

        cmd.Connection = con
        cmd.CommandText = "DELETE FROM TempSlaveTable WHERE (Table_No = @Table_No) AND (Order_No = @Order_No)"
        cmd.Parameters.AddWithValue("@Table_No", TabelNumber)
        cmd.Parameters.AddWithValue("@Order_No", OrderNo)

        If con.State = ConnectionState.Open Then con.Close()

        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Finally
            con.Close()

            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' The next order number is the table's highest Order_No plus 1, or 1 when the table has none.
    ''' For example, orders 1, 2 and 4 give 5. A failed query returns 0.
    ''' </summary>
    Public Shared Function GetMaxOrderNo(TabelNumber As Integer) As Integer
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd = New SqlCommand
        cmd.CommandText = "Select ISNULL(MAX(Order_No), 0) + 1 As MaxOrderNo FROM TempSlaveTable WHERE (Table_No = @Table_No)"
        cmd.Parameters.AddWithValue("@Table_No", TabelNumber)
        cmd.Connection = con
        Dim MaxOrderNo As Integer
        Try
            If con.State = ConnectionState.Open Then con.Close()
            con.Open()
            If IsDBNull(cmd.ExecuteScalar) Then MaxOrderNo = 1 Else MaxOrderNo = cmd.ExecuteScalar
        Catch
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return MaxOrderNo
    End Function

    ''' <summary>
    ''' Same calculation as GetMaxOrderNo, but over TempDSlaveTable.
    ''' </summary>
    Public Shared Function GetMaxDOrderNo(TabelNumber As Integer) As Integer
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd = New SqlCommand
        cmd.CommandText = "Select ISNULL(MAX(Order_No), 0) + 1 As MaxOrderNo FROM TempDSlaveTable WHERE (Table_No = @Table_No)"
        cmd.Parameters.AddWithValue("@Table_No", TabelNumber)
        cmd.Connection = con
        Dim MaxOrderNo As Integer
        Try
            If con.State = ConnectionState.Open Then con.Close()
            con.Open()
            If IsDBNull(cmd.ExecuteScalar) Then MaxOrderNo = 1 Else MaxOrderNo = cmd.ExecuteScalar
        Catch
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return MaxOrderNo
    End Function
    ''' <summary>
    ''' Gives the next SortedNo across the whole D_Table, which is 1 when it is empty, or 0 on a
    ''' failed query.
    ''' </summary>
    Public Shared Function GetMaxDTabelNo() As Integer
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd = New SqlCommand
        cmd.CommandText = "Select ISNULL(MAX(SortedNo), 0) + 1 As MaxOrderNo FROM D_Table "
        cmd.Connection = con
        Dim MaxOrderNo As Integer
        Try
            If con.State = ConnectionState.Open Then con.Close()
            con.Open()
            If IsDBNull(cmd.ExecuteScalar) Then MaxOrderNo = 1 Else MaxOrderNo = cmd.ExecuteScalar
        Catch
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return MaxOrderNo
    End Function

    ''' <summary>
    ''' Counts the D_Table rows whose Hold_Status is 0, returning 0 on a failed query.
    ''' </summary>
    Public Shared Function SelectDtable() As Integer
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd = New SqlCommand
        cmd.CommandText = "Select Count(SortedNo) As MaxOrderNo FROM D_Table where Hold_Status=0 "
        cmd.Connection = con
        Dim MaxOrderNo As Integer
        Try
            If con.State = ConnectionState.Open Then con.Close()
            con.Open()
            If IsDBNull(cmd.ExecuteScalar) Then MaxOrderNo = 1 Else MaxOrderNo = cmd.ExecuteScalar
        Catch
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return MaxOrderNo
    End Function


    ''' <summary>
    ''' Adds a D_Table row only when no row with Hold_Status 0 exists, using the next number for
    ''' both Hold_Number and SortedNo. It returns 1 when a row is inserted, and 0 when an open row
    ''' already exists or the insert fails. For example, if rows up to SortedNo 7 all have
    ''' Hold_Status 1, row 8 is inserted with status 0. The check, the numbering and the insert each
    ''' use a separate connection with no shared transaction.
    ''' </summary>
    Public Shared Function AddNew_DTabel2() As Integer
        Dim MaxOrderNo As Integer
        Dim countDtable As Integer
        Dim cust As Integer = 0
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim Ds As New DataSet
        cmd = New SqlCommand
        cmd.CommandText = "INSERT   INTO  D_Table(Hold_Status,Hold_Number,SortedNo,IsOrder)  VALUES (@Hold_Status,@Hold_Number,@SortedNo,@IsOrder) "
        cmd.Connection = con
        ' The number is read before the count check, so it is fetched even when no insert follows.
        MaxOrderNo = GetMaxDTabelNo()
        cmd.Parameters.AddWithValue("@Hold_Status", 0)
        cmd.Parameters.AddWithValue("@Hold_Number", MaxOrderNo)
        cmd.Parameters.AddWithValue("@SortedNo", MaxOrderNo)
        cmd.Parameters.AddWithValue("@IsOrder", 0)
        countDtable = InvoiceDataAcces.SelectDtable()
        If countDtable >= 1 Then
            cust = 0
        Else
            Try
                con.Open()
                cmd.ExecuteNonQuery()
                cust = 1
            Catch ex As Exception
                cust = 0
            Finally
                cmd.Dispose()
                con.Close()
            End Try
        End If
        Return cust
    End Function

End Class
