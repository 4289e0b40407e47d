Imports System.Data.SqlClient

''' <summary>
''' The class has no fields, only Shared functions, so calls share no state in memory. The only
''' thing that links one call to the next is the data already stored in the two databases.
''' </summary>
Public Class TransferInvoicesFromBranchesData

    ''' <summary>
    ''' Returns the branch invoices for one branch and company whose Sell_Time is later than
    ''' MaxInvDate. Sell_Time is compared as a date and time, seconds and milliseconds included, so
    ''' an invoice sold later in the same minute as MaxInvDate is still returned.
    ''' </summary>
    Public Shared Function GetBranchInvoices(ByVal CS As String, ByVal MaxInvDate As DateTime, ByVal Branch As Integer, ByVal CompID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(CS)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim sSql As String

        Try
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            ' Branch and CompID are Integers, so they go into the SQL text as plain digits, and
            ' only MaxInvDate is passed as a parameter. Rows are limited to one branch and one
            ' company. With a bound such as the one GetMaxBranchInvoiceNo returns, only sales
            ' newer than the latest stored one come back.
            sSql = "SELECT * FROM MasterInvoice   WHERE Sell_Time > @MaxInvDate  And Branch_No = " & Branch & " And CompID = " & CompID
            oSqlCommand.CommandText = sSql
            ' MaxInvDate is sent as a DateTime, so the comparison keeps its seconds and
            ' milliseconds.
            oSqlCommand.Parameters.AddWithValue("@MaxInvDate", MaxInvDate)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill opens the closed connection, runs the query and closes it again. Any exception,
            ' such as an unreachable server, is caught and ignored, so the caller gets an empty
            ' table and sees the same result as having no new invoices.
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Reads the latest Sell_Time stored through ConStr for one branch and company, to serve as the
    ''' lower bound for GetBranchInvoices. Branch arrives as a String and is sent as a string
    ''' parameter.
    ''' </summary>
    Public Shared Function GetMaxBranchInvoiceNo(ByVal Branch As String, ByVal CompID As Integer) As DateTime
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        ' MAX yields NULL for a branch with no invoices, and ISNULL turns that into a fixed early
        ' default date. The first run therefore still gets one row, and GetBranchInvoices then
        ' returns every invoice of that branch and company sold after that date.
        oSqlCommand.CommandText = "SELECT ISNULL(MAX(Sell_Time),'2000-01-01 00:00:00' ) As MaxInvDate FROM MasterInvoice WHERE (Branch_No = @Branch and CompID = @CompID)"
        oSqlCommand.Connection = oSqlConnection
        Dim oDataTable As New DataTable
        Try
            oSqlCommand.Parameters.AddWithValue("@Branch", Branch)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' A failed query is swallowed here and leaves the table without rows. Reading Rows(0)
            ' below then throws to the caller, because that read sits outside the Try.
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            ' Disposing the DataTable does not clear the rows already filled, so the read after
            ' End Try still finds them.
            oDataTable.Dispose()
        End Try
        ' The value is formatted down to milliseconds, and the text is converted back to DateTime
        ' on return, keeping the sub-second part. If the latest stored sale is at 10:15:30.250, a
        ' branch sale at 10:15:30.500 still passes the strict greater-than test in
        ' GetBranchInvoices, while a branch row at exactly 10:15:30.250 is not returned again.
        Return CDate(oDataTable.Rows(0)("MaxInvDate")).ToString("yyyy-MM-dd HH:mm:ss.fff")

    End Function

    ''' <summary>
    ''' Looks up the AdmainPoint value of one branch in the Branchs table reached through CS and
    ''' returns it as an Integer. The caller gets 0 when the lookup throws inside the Try.
    ''' </summary>
    Public Shared Function GetPosNo(ByVal CS As String, ByVal BranchNo As Integer) As Integer
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(CS)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim sSql As String

        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSql = "SELECT AdmainPoint FROM Branchs WHERE (BranchNo = " & BranchNo & ")"
            oSqlCommand.CommandText = sSql
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' The returned value comes from this Fill, which opens and closes the connection
            ' itself. The connection is then opened and ExecuteNonQuery runs the same SELECT
            ' again, and its rows are not read. An exception from either call makes the Catch
            ' return 0.
            oSqlDataAdapter.Fill(oDataTable)
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' A Return inside Catch still runs the Finally block, so the adapter, command and
            ' connection are disposed on this path too.
            Return 0
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        ' The cell is turned into text and implicitly converted to the Integer return type. A
        ' branch with no row in Branchs leaves the table empty, and Rows(0) then throws outside
        ' the Try. A NULL AdmainPoint becomes an empty string, which does not convert to Integer
        ' and also throws.
        Return oDataTable.Rows(0).Item("AdmainPoint").ToString
    End Function

    ''' <summary>
    ''' Returns the SlaveInv lines of one invoice of one branch from the database behind CS. InvNo
    ''' is a parameter, and BranchNo, an Integer, is appended as digits. Errors are swallowed and
    ''' yield an empty table, which a caller cannot tell apart from an invoice with no lines.
    ''' </summary>
    Public Shared Function GetBranchInvoiceDetails(ByVal CS As String, ByVal InvNo As String, ByVal BranchNo As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(CS)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim sSql As String

        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSql = "SELECT * FROM SlaveInv WHERE Inv_No = @InvNo And BranchNo = " & BranchNo
            oSqlCommand.CommandText = sSql
            oSqlCommand.Parameters.AddWithValue("@InvNo", InvNo)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Copies one invoice header into MasterInvoice through ConStr, then copies every row of
    ''' dtInformation through TransferSalveInv, all inside one SqlTransaction. It returns 1 when
    ''' everything commits and 0 after a rollback. The parameters are untyped, so the comparisons
    ''' and conversions below are late-bound and depend on the runtime type of each argument.
    ''' </summary>
    Public Shared Function TransferInvoice(ByVal Invoice_No, ByVal Sell_Date, ByVal Sell_Time, ByVal Print_copy, ByVal Cashier_No, ByVal point_No, ByVal Company_No, ByVal Branch_No, ByVal Store_No, ByVal Customer_No, ByVal Year, ByVal payment_type_No, ByVal Invoice_Status_No, ByVal Delivery_Man_No, ByVal Capten_No, ByVal Tax_free_Card_No, ByVal Gift_Card_No, ByVal Cheque_No, ByVal Delivery_Status_No, ByVal Order_Type_No, ByVal Paid_Value, ByVal Payment_Value, ByVal ReservationTable_ID, ByVal CardType, ByVal PointValue, ByVal waterID, ByVal Cust_CarNumber, ByVal CarOdometer, ByVal VisitorNo, ByVal TransctionnID, ByVal CompID, ByVal dtInformation) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand

        ' The column list and the VALUES list hold the same 31 names in the same order. Adding a
        ' column means adding it to both lists and binding a parameter with the matching name
        ' below.
        Dim txt As String = "INSERT INTO MasterInvoice(Invoice_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, "
        txt &= "Company_No, Branch_No, Store_No, Customer_No, Year, payment_type_No, Invoice_Status_No, Delivery_Man_No, "
        txt &= "Capten_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Delivery_Status_No, Order_Type_No, Paid_Value, Payment_Value, ReservationTable_ID, CardType,PointValue,waterID,Cust_CarNumber,CarOdometer,VisitorNo, TransctionnID,CompID)"
        txt &= "VALUES    (@Invoice_No, @Sell_Date, @Sell_Time, @Print_copy, @Cashier_No, @point_No, @Company_No, @Branch_No, @Store_No, @Customer_No, @Year, "
        txt &= "@payment_type_No, @Invoice_Status_No, @Delivery_Man_No, @Capten_No, @Tax_free_Card_No, @Gift_Card_No, @Cheque_No, @Delivery_Status_No, "
        txt &= "@Order_Type_No, @Paid_Value, @Payment_Value, @ReservationTable_ID , @CardType,@PointValue,@waterID,@Cust_CarNumber,@CarOdometer,@VisitorNo,@TransctionnID,@CompID)"
        oSqlCommand.CommandText = txt
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        ' CDate runs before the Try, so an unparsable Sell_Date or Sell_Time throws straight to
        ' the caller instead of returning 0. Nothing has been written to the database at that
        ' point.
        oSqlCommand.Parameters.AddWithValue("@Sell_Date", CDate(Sell_Date))
        oSqlCommand.Parameters.AddWithValue("@Sell_Time", CDate(Sell_Time))
        oSqlCommand.Parameters.AddWithValue("@Print_copy", Print_copy)
        ' A Cashier_No of -1 is stored as NULL rather than as the number, so -1 serves as the
        ' marker for no cashier.
        If Cashier_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Cashier_No", DBNull.Value)
        End If
        oSqlCommand.Parameters.AddWithValue("@point_No", point_No)
        oSqlCommand.Parameters.AddWithValue("@Company_No", Company_No)
        oSqlCommand.Parameters.AddWithValue("@Branch_No", Branch_No)
        oSqlCommand.Parameters.AddWithValue("@Store_No", Store_No)
        oSqlCommand.Parameters.AddWithValue("@Customer_No", Customer_No)
        oSqlCommand.Parameters.AddWithValue("@Year", Year)
        ' From here on, each optional column follows one rule: an empty string becomes SQL NULL,
        ' and any other value is bound as given. A Cheque_No of "" stores NULL, while "552" is
        ' sent as the string "552".
        If payment_type_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@payment_type_No", payment_type_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@payment_type_No", DBNull.Value)
        End If

        If Invoice_Status_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Invoice_Status_No", Invoice_Status_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Invoice_Status_No", DBNull.Value)
        End If

        If Delivery_Man_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Delivery_Man_No", Delivery_Man_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Delivery_Man_No", DBNull.Value)
        End If

        If Capten_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Capten_No", Capten_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Capten_No", DBNull.Value)
        End If
        If Tax_free_Card_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", Tax_free_Card_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", DBNull.Value)
        End If
        If Gift_Card_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", Gift_Card_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", DBNull.Value)
        End If
        If Cheque_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", Cheque_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", DBNull.Value)
        End If
        If Delivery_Status_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", Delivery_Status_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", DBNull.Value)
        End If
        If Order_Type_No <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Order_Type_No", Order_Type_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Order_Type_No", DBNull.Value)
        End If
        If Paid_Value <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Paid_Value", Paid_Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@Paid_Value", DBNull.Value)
        End If
        If Payment_Value <> "" Then
            oSqlCommand.Parameters.AddWithValue("@Payment_Value", Payment_Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@Payment_Value", DBNull.Value)
        End If
        If ReservationTable_ID <> "" Then
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", ReservationTable_ID)
        Else
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", DBNull.Value)
        End If
        If CardType <> "" Then
            oSqlCommand.Parameters.AddWithValue("@CardType", CardType)
        Else
            oSqlCommand.Parameters.AddWithValue("@CardType", DBNull.Value)
        End If
        ' PointValue always goes through CDbl, so it must be a number or numeric text. An empty
        ' string makes CDbl throw before the Try, unlike the columns above, which map an empty
        ' string to NULL.
        oSqlCommand.Parameters.AddWithValue("@PointValue", CDbl(PointValue))
        ' waterID, Cust_CarNumber and CarOdometer are bound as given, so an empty string here is
        ' stored as an empty string, not as NULL.
        oSqlCommand.Parameters.AddWithValue("@waterID", waterID)
        oSqlCommand.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        oSqlCommand.Parameters.AddWithValue("@CarOdometer", CarOdometer)
        If VisitorNo <> "" Then
            oSqlCommand.Parameters.AddWithValue("@VisitorNo", VisitorNo)
        Else
            oSqlCommand.Parameters.AddWithValue("@VisitorNo", DBNull.Value)
        End If
        If TransctionnID <> "" Then
            oSqlCommand.Parameters.AddWithValue("@TransctionnID", TransctionnID)
        Else
            oSqlCommand.Parameters.AddWithValue("@TransctionnID", DBNull.Value)
        End If
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)

        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0

        Try
            ' The connection is opened only now, after every parameter is bound, because
            ' BeginTransaction needs an open connection. The same connection and transaction are
            ' handed to TransferSalveInv, so the header and its lines commit or roll back
            ' together.
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()

            ' This is set to 1 after the header insert, but the Catch resets it to 0. So 1 is
            ' returned only when the loop and the Commit also succeed.
            booResult = 1

            ' An empty dtInformation skips the loop and commits the header alone. Lines are saved
            ' in row order, and the first line that fails ends the loop, so no later line is
            ' attempted.
            For i As Object = 0 To dtInformation.Rows.Count - 1
                ' ToString turns a DBNull cell into an empty string, so missing values reach
                ' TransferSalveInv as "". There, OfferQty and OfferPrice become NULL, while Val
                ' turns the numeric columns into 0.
                Dim Inv_No As String = dtInformation.Rows(i)("Inv_No").ToString
                Dim POSNo As String = dtInformation.Rows(i)("POSNo").ToString
                Dim BranchNo As String = dtInformation.Rows(i)("BranchNo").ToString
                Dim Item_Barcode As String = dtInformation.Rows(i)("Item_Barcode").ToString
                Dim Unit_Price As String = dtInformation.Rows(i)("Unit_Price").ToString
                Dim Qty As String = dtInformation.Rows(i)("Qty").ToString
                Dim Item_Cost As String = dtInformation.Rows(i)("Item_Cost").ToString
                Dim Discount_Per As String = dtInformation.Rows(i)("Discount_Per").ToString
                Dim Tax_Per As String = dtInformation.Rows(i)("Tax_Per").ToString
                Dim serial As String = dtInformation.Rows(i)("serial").ToString
                Dim Ptoducts_Desc As String = dtInformation.Rows(i)("Ptoducts_Desc").ToString
                Dim Service_Per As String = dtInformation.Rows(i)("Service_Per").ToString
                Dim Sub_Cat_ID As String = dtInformation.Rows(i)("Sub_Cat_ID").ToString
                Dim Sell_Price As String = dtInformation.Rows(i)("Sell_Price").ToString
                Dim IndexRow As String = dtInformation.Rows(i)("IndexRow").ToString
                Dim OfferQty As String = dtInformation.Rows(i)("OfferQty").ToString
                Dim OfferPrice As String = dtInformation.Rows(i)("OfferPrice").ToString
                Dim RowCarNumber As String = dtInformation.Rows(i)("Cust_CarNumber").ToString
                ' The text of CompID is implicitly converted to Integer. An empty or non-numeric
                ' cell throws here, and the Catch turns that into a rollback and a return of 0.
                Dim RowCompID As Integer = dtInformation.Rows(i)("CompID").ToString
                ' TransferSalveInv reports command errors by returning 0 rather than throwing, so
                ' a 0 is turned into an exception here to reach the rollback in the Catch.
                ' Exceptions it raises while binding its parameters, such as CBool on an empty
                ' serial, land in the same Catch.
                If TransferSalveInv(Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Ptoducts_Desc, Service_Per, Sub_Cat_ID, Sell_Price, IndexRow, OfferQty, OfferPrice, RowCarNumber, RowCompID, oSqlConnection, Tra) <> 1 Then
                    Throw New Exception("Save Failed")
                End If
            Next
            ' Commit runs only after every line has succeeded. Until then, the header, the
            ' inserted lines and the stock changes exist only inside this transaction.
            Tra.Commit()
        Catch ex As Exception
            booResult = 0
            ' Tra is Nothing when Open or BeginTransaction failed, and in that case nothing was
            ' written. The check keeps Rollback from being called without a transaction.
            If Tra IsNot Nothing Then Tra.Rollback()
        Finally
            oSqlCommand.Dispose()
            ' The connection is closed here whether the transaction committed or rolled back, and
            ' the transaction object is disposed afterwards.
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try
        Return booResult
    End Function

    ''' <summary>
    ''' Writes one invoice line into SlaveInv and, in the same command, lowers the stock of that
    ''' product in MultiStoreQuantity by the line quantity. It runs on the caller's open connection
    ''' and transaction and neither commits nor closes them, so both must be set, as TransferInvoice
    ''' does.
    ''' </summary>
    Public Shared Function TransferSalveInv(ByVal Inv_No As String, ByVal POSNo As String, ByVal BranchNo As String, ByVal Item_Barcode As String, ByVal Unit_Price As String, ByVal Qty As String, ByVal Item_Cost As String, ByVal Discount_Per As String, ByVal Tax_Per As String, ByVal serial As String, ByVal Ptoducts_Desc As String, ByVal Service_Per As String, ByVal Sub_Cat_ID As String, ByVal Sell_Price As String, ByVal IndexRow As String, ByVal OfferQty As String, ByVal OfferPrice As String, ByVal Cust_CarNumber As String, ByVal CompID As Integer, ByVal oSqlConnection As SqlConnection, ByVal tra As SqlTransaction) As Integer
        Dim oSqlCommand As New SqlCommand
        Dim txt As String = "INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, "
        txt &= "Ptoducts_Desc, Service_Per, Sub_Cat_ID, Sell_Price, IndexRow, OfferQty, OfferPrice,Cust_CarNumber,CompID) "
        txt &= "VALUES     (@Inv_No, @POSNo, @BranchNo, @Item_Barcode, @Unit_Price, @Qty, @Item_Cost, @Discount_Per, @Tax_Per, @serial, "
        txt &= "@Ptoducts_Desc, @Service_Per, @Sub_Cat_ID, @Sell_Price, @IndexRow, @OfferQty, @OfferPrice,@Cust_CarNumber,@CompID) "
        ' Both statements share one batch and one parameter set. @Qty from the insert is reused as
        ' the amount subtracted, and the @POSNo value is matched against StoreNo. If no
        ' MultiStoreQuantity row has that ProductNo and StoreNo, the UPDATE changes nothing and
        ' raises no error, so the line is still reported as saved.
        txt &= "UPDATE    MultiStoreQuantity Set  P_Current_Qnty = P_Current_Qnty - @Qty "
        txt &= "WHERE     (ProductNo = @Item_Barcode) And (StoreNo = @POSNo) "
        oSqlCommand.CommandText = txt
        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.Parameters.AddWithValue("@Inv_No", Inv_No)
        oSqlCommand.Parameters.AddWithValue("@POSNo", POSNo)
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        ' Val reads the leading number of a string and yields 0 for an empty or non-numeric one.
        ' For example, "12.5" gives 12.5, "3kg" gives 3 and "" gives 0, all without throwing.
        oSqlCommand.Parameters.AddWithValue("@Unit_Price", Val(Unit_Price))
        ' The quantity is numeric for both the insert and the stock subtraction. A line with Qty
        ' "2" removes 2 from P_Current_Qnty, and an empty Qty removes nothing.
        oSqlCommand.Parameters.AddWithValue("@Qty", Val(Qty))
        oSqlCommand.Parameters.AddWithValue("@Item_Cost", Val(Item_Cost))
        oSqlCommand.Parameters.AddWithValue("@Discount_Per", Val(Discount_Per))
        oSqlCommand.Parameters.AddWithValue("@Tax_Per", Val(Tax_Per))
        ' CBool accepts "True", "False" or numeric text. An empty serial throws here, before the
        ' Try, so the exception reaches the caller's Catch instead of becoming the 0 return below.
        oSqlCommand.Parameters.AddWithValue("@serial", CBool(serial))
        oSqlCommand.Parameters.AddWithValue("@Ptoducts_Desc", Ptoducts_Desc)
        oSqlCommand.Parameters.AddWithValue("@Service_Per", Val(Service_Per))
        oSqlCommand.Parameters.AddWithValue("@Sub_Cat_ID", Val(Sub_Cat_ID))
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", Val(Sell_Price))
        oSqlCommand.Parameters.AddWithValue("@IndexRow", Val(IndexRow))
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)

        ' Offer values keep their text when present and become NULL when empty. The Val-converted
        ' columns above become 0 instead.
        If OfferQty <> "" Then
            oSqlCommand.Parameters.AddWithValue("@OfferQty", OfferQty)
        Else
            oSqlCommand.Parameters.AddWithValue("@OfferQty", DBNull.Value)
        End If
        If OfferPrice <> "" Then
            oSqlCommand.Parameters.AddWithValue("@OfferPrice", OfferPrice)
        Else
            oSqlCommand.Parameters.AddWithValue("@OfferPrice", DBNull.Value)
        End If

        Dim booResult As Integer = 0
        Try
            oSqlCommand.Transaction = tra
            ' ExecuteNonQuery runs the insert and the update together. An error in either one is
            ' caught and reported as 0, so the caller can roll back.
            oSqlCommand.ExecuteNonQuery()
            booResult = 1

            ' The result is set through the function name, so both the success path and the Catch
            ' path return it without a Return statement.
            TransferSalveInv = booResult
        Catch ex As Exception
            booResult = 0
            TransferSalveInv = booResult
        Finally
            ' Only the command is disposed here. The connection and transaction belong to the
            ' caller and stay open for the next line.
            oSqlCommand.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns every MasterReturnsProduct row from the database behind CS whose Master_No is above
    ''' MaxRetInvNo; the query has no branch condition. MaxRetInvNo is sent as a string parameter.
    ''' If Master_No is an integer column, the server converts the string and compares numerically,
    ''' so "120" returns returns 121 and up.
    ''' </summary>
    Public Shared Function GetBranchRetInvoices(ByVal CS As String, ByVal MaxRetInvNo As String, ByVal PosNo As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(CS)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim sSql As String

        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection

            sSql = "SELECT * FROM MasterReturnsProduct WHERE Master_No > @MaxRetInvNo"
            oSqlCommand.CommandText = sSql
            oSqlCommand.Parameters.AddWithValue("@MaxRetInvNo", MaxRetInvNo)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Errors are swallowed, so an unreachable database gives an empty table, the same as
            ' having no newer returns.
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Reads the highest Master_No stored through ConStr for one branch. ISNULL makes a branch
    ''' without returns give 0, so a bound of 0 admits every return with a positive number. A
    ''' failing query also returns 0 from the Catch, with the same effect.
    ''' </summary>
    Public Shared Function GetMaxBranchRetInvoiceNo(ByVal BranchNo As Integer) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = "SELECT ISNULL(MAX(Master_No),0) As MaxRetInvNo FROM MasterReturnsProduct WHERE (Branch_No =@BranchNo) "
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Connection = oSqlConnection
        Dim oDataTable As New DataTable
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
            Return 0
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            oDataTable.Dispose()
        End Try

        ' The value is returned as text and implicitly converted to the Integer return type.
        ' Because of the aggregate and ISNULL, a successful query always yields one non-NULL row.
        Return oDataTable.Rows(0).Item("MaxRetInvNo").ToString
    End Function

    ''' <summary>
    ''' Returns the SlaveReturnsProduct lines whose Slave_No equals RetInvNo for one branch, read
    ''' through CS. RetInvNo is a parameter, BranchNo is appended as digits, and errors give an
    ''' empty table.
    ''' </summary>
    Public Shared Function GetBranchRetInvoiceDetails(ByVal CS As String, ByVal RetInvNo As String, ByVal BranchNo As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(CS)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim sSql As String

        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSql = "SELECT * FROM SlaveReturnsProduct WHERE Slave_No = @RetInvNo And BranchNo = " & BranchNo
            oSqlCommand.CommandText = sSql
            oSqlCommand.Parameters.AddWithValue("@RetInvNo", RetInvNo)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Copies one return header into MasterReturnsProduct through ConStr, then each row of
    ''' dtInformation through TransferRetSalveInv, inside one SqlTransaction. It returns 1 on commit
    ''' and 0 after a rollback. Return_Date and Return_Time go through CDate before the Try, so bad
    ''' date text throws to the caller.
    ''' </summary>
    Public Shared Function TransferRetInvoice(ByVal Master_No As String, ByVal Return_Date As String, ByVal Return_Time As String, _
                                              ByVal Cashier_No As String, ByVal point_No As String, ByVal Company_No As String, _
                                              ByVal Branch_No As String, ByVal Store_No As String, _
                                              ByVal ReferanceInvoiceNo As String, ByVal CustomerNo As String, PayType As String, CardType As String,
                                              ByVal dtInformation As DataTable) As Integer

        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand

        Dim txt As String = "INSERT INTO MasterReturnsProduct(Master_No, Return_Date, Return_Time, Cashier_No, point_No, "
        txt &= "Company_No, Branch_No, Store_No, ReferanceInvoiceNo, CustomerNo,PayType,CardType)"
        txt &= "VALUES    (@Master_No, @Return_Date, @Return_Time, @Cashier_No, @point_No, @Company_No,"
        txt &= " @Branch_No, @Store_No, @ReferanceInvoiceNo, @CustomerNo,@PayType,@CardType)"
        oSqlCommand.CommandText = txt
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@Master_No", Master_No)
        oSqlCommand.Parameters.AddWithValue("@Return_Date", CDate(Return_Date))
        oSqlCommand.Parameters.AddWithValue("@Return_Time", CDate(Return_Time))
        oSqlCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        oSqlCommand.Parameters.AddWithValue("@point_No", point_No)
        oSqlCommand.Parameters.AddWithValue("@Company_No", Company_No)
        oSqlCommand.Parameters.AddWithValue("@Branch_No", Branch_No)
        oSqlCommand.Parameters.AddWithValue("@Store_No", Store_No)
        ' Only ReferanceInvoiceNo and CustomerNo map an empty string to NULL. PayType and CardType
        ' are stored as given, empty strings included.
        If ReferanceInvoiceNo <> "" Then
            oSqlCommand.Parameters.AddWithValue("@ReferanceInvoiceNo", ReferanceInvoiceNo)
        Else
            oSqlCommand.Parameters.AddWithValue("@ReferanceInvoiceNo", DBNull.Value)
        End If
        If CustomerNo <> "" Then
            oSqlCommand.Parameters.AddWithValue("@CustomerNo", CustomerNo)
        Else
            oSqlCommand.Parameters.AddWithValue("@CustomerNo", DBNull.Value)
        End If
        oSqlCommand.Parameters.AddWithValue("@PayType", PayType)
        oSqlCommand.Parameters.AddWithValue("@CardType", CardType)

        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0

        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()

            booResult = 1

            ' Each line is saved in row order on the shared connection and transaction. An empty
            ' table commits the header alone, and the first failing line stops the loop.
            For i = 0 To dtInformation.Rows.Count - 1

                ' Cells are assigned straight to String variables rather than through ToString, so
                ' a DBNull cell throws an InvalidCastException here. The Catch then rolls back the
                ' header and any earlier lines and returns 0. TransferInvoice, by contrast, turns
                ' DBNull into an empty string.
                Dim Slave_No As String = dtInformation.Rows(i).Item("Slave_No")
                Dim PosNo As String = dtInformation.Rows(i).Item("POSNo")
                Dim BranchNo As String = dtInformation.Rows(i).Item("BranchNo")
                Dim Item_Barcode As String = dtInformation.Rows(i).Item("Item_Barcode")
                Dim Unit_Price As String = dtInformation.Rows(i).Item("Unit_Price")
                Dim Qty As String = dtInformation.Rows(i).Item("Qty")
                Dim Item_Cost As String = dtInformation.Rows(i).Item("Item_Cost")
                Dim Discount_Per As String = dtInformation.Rows(i).Item("Discount_Per")
                Dim Tax_Per As String = dtInformation.Rows(i).Item("Tax_Per")
                Dim serial As String = dtInformation.Rows(i).Item("serial")
                Dim Ptoducts_Desc As String = dtInformation.Rows(i).Item("Ptoducts_Desc")
                Dim Service_Per As String = dtInformation.Rows(i).Item("Service_Per")
                Dim Sub_Cat_ID As String = dtInformation.Rows(i).Item("Sub_Cat_ID")
                Dim Sell_Price As String = dtInformation.Rows(i).Item("Sell_Price")
                Dim IndexRow As String = dtInformation.Rows(i).Item("IndexRow")
                Dim OfferPrice As String = dtInformation.Rows(i).Item("OfferPrice")
                Dim OfferQty As String = dtInformation.Rows(i).Item("OfferQty")
                ' OfferPrice is passed before OfferQty, to match TransferRetSalveInv's parameter
                ' order, which differs from TransferSalveInv's. A result other than 1 becomes an
                ' exception, so the Catch rolls everything back.
                If TransferRetSalveInv(Slave_No, PosNo, BranchNo, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Ptoducts_Desc, Service_Per, Sub_Cat_ID, Sell_Price, IndexRow, OfferPrice, OfferQty, oSqlConnection, Tra) <> 1 Then
                    Throw New Exception("Save Failed")
                End If

            Next
            Tra.Commit()
            ' The function name is set here as well as booResult, but the final Return booResult
            ' decides the value on every path.
            TransferRetInvoice = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferRetInvoice = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try
        Return booResult
    End Function

    ''' <summary>
    ''' Writes one returned line into SlaveReturnsProduct and, in the same batch, adds its quantity
    ''' back to MultiStoreQuantity, the mirror of the subtraction in TransferSalveInv. It uses the
    ''' caller's connection and transaction and leaves both open.
    ''' </summary>
    Public Shared Function TransferRetSalveInv(ByVal Slave_No As String, ByVal PosNo As String, ByVal BranchNo As String, _
                                               ByVal Item_Barcode As String, ByVal Unit_Price As String, ByVal Qty As String, _
                                               ByVal Item_Cost As String, ByVal Discount_Per As String, ByVal Tax_Per As String, _
                                               ByVal serial As String, _
                                               ByVal Ptoducts_Desc As String, ByVal Service_Per As String, ByVal Sub_Cat_ID As String, _
                                               ByVal Sell_Price As String, ByVal IndexRow As String, ByVal OfferPrice As String, ByVal OfferQty As String,
                                                ByVal oSqlConnection As SqlConnection,
                                                ByVal tra As SqlTransaction) As Integer

        Dim oSqlCommand As New SqlCommand
        Dim txt As String = "INSERT INTO SlaveReturnsProduct (Slave_No, PosNo, BranchNo, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, "
        txt &= "  Ptoducts_Desc, Service_Per, Sub_Cat_ID, Sell_Price,IndexRow,OfferPrice,OfferQty) "
        txt &= "VALUES   (@Slave_No, @PosNo, @BranchNo, @Item_Barcode, @Unit_Price, @Qty, @Item_Cost, @Discount_Per, @Tax_Per, @serial, "
        txt &= "  @Ptoducts_Desc, @Service_Per, @Sub_Cat_ID, @Sell_Price, @IndexRow, @OfferPrice, @OfferQty) "
        ' The stock row is matched by ProductNo and StoreNo. When no row matches, the update does
        ' nothing and the line still counts as saved. Returning a line with Qty "3" raises
        ' P_Current_Qnty by 3.
        txt &= " UPDATE    MultiStoreQuantity Set P_Current_Qnty = P_Current_Qnty + @Qty WHERE     (ProductNo = @Item_Barcode) "
        txt &= "And (StoreNo = @POSNo) "
        oSqlCommand.CommandText = txt
        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.Parameters.AddWithValue("@Slave_No", Slave_No)
        oSqlCommand.Parameters.AddWithValue("@POSNo", PosNo)
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        oSqlCommand.Parameters.AddWithValue("@Unit_Price", Val(Unit_Price))
        oSqlCommand.Parameters.AddWithValue("@Qty", Val(Qty))
        oSqlCommand.Parameters.AddWithValue("@Item_Cost", Val(Item_Cost))
        oSqlCommand.Parameters.AddWithValue("@Discount_Per", Val(Discount_Per))
        oSqlCommand.Parameters.AddWithValue("@Tax_Per", Val(Tax_Per))
        oSqlCommand.Parameters.AddWithValue("@serial", CBool(serial))
        oSqlCommand.Parameters.AddWithValue("@Ptoducts_Desc", Ptoducts_Desc)
        oSqlCommand.Parameters.AddWithValue("@Service_Per", Val(Service_Per))
        oSqlCommand.Parameters.AddWithValue("@Sub_Cat_ID", Val(Sub_Cat_ID))
        oSqlCommand.Parameters.AddWithValue("@Sell_Price", Val(Sell_Price))
        oSqlCommand.Parameters.AddWithValue("@IndexRow", Val(IndexRow))
        ' Offer values go through Val here, so an empty OfferPrice or OfferQty is stored as 0.
        ' TransferSalveInv stores NULL for the same input.
        oSqlCommand.Parameters.AddWithValue("@OfferPrice", Val(OfferPrice))
        oSqlCommand.Parameters.AddWithValue("@OfferQty", Val(OfferQty))
        Dim booResult As Integer = 0
        Try
            oSqlCommand.Transaction = tra
            ' Errors from the batch are caught and returned as 0, so TransferRetInvoice can roll
            ' back. A failing CBool above happens before the Try and propagates to
            ' TransferRetInvoice's Catch instead.
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            TransferRetSalveInv = booResult
        Catch ex As Exception
            booResult = 0
            TransferRetSalveInv = booResult
        Finally
            oSqlCommand.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Reads the highest Cust_ID stored through ConStr for one branch and company, to serve as the
    ''' lower bound for GetBranchCust. It returns 0 when there is none or when the query throws.
    ''' </summary>
    Public Shared Function GetMaxBranchCustNo(ByVal Branch As String, ByVal CompID As Integer) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " Select ISNULL(MAX(Cust_ID),0) As MaxCustNo FROM Customers WHERE (BranchID = @Branch And CompID=@CompID ) "
        oSqlCommand.Parameters.AddWithValue("@Branch", Branch)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Connection = oSqlConnection
        Dim oDataTable As New DataTable
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
            Return 0
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            oDataTable.Dispose()
        End Try

        ' The text of the value is implicitly converted to the Integer return type. Because of the
        ' aggregate, a successful query always yields exactly one row.
        Return oDataTable.Rows(0).Item("MaxCustNo").ToString
    End Function

    ''' <summary>
    ''' Returns the customers of one branch and company, read through CS, whose Cust_ID is above
    ''' MaxInvNo. With a bound of 0 from GetMaxBranchCustNo, every customer with a positive Cust_ID
    ''' comes back. Branch and CompID are appended as digits, MaxInvNo is a parameter, and errors
    ''' leave the table empty.
    ''' </summary>
    Public Shared Function GetBranchCust(ByVal CS As String, ByVal MaxInvNo As String, ByVal Branch As Integer, ByVal CompID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(CS)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim sSql As String

        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection

            sSql = "Select * FROM Customers WHERE Cust_ID > @MaxInvNo And BranchID = " & Branch & " And CompID = " & CompID
            oSqlCommand.CommandText = sSql
            oSqlCommand.Parameters.AddWithValue("@MaxInvNo", MaxInvNo)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)

        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Inserts one customer row through ConStr inside its own transaction and returns 1 after
    ''' commit or 0 after rollback. Every argument is untyped, so the empty-string tests and CDate
    ''' calls below are late-bound.
    ''' </summary>
    Public Shared Function TransferCust(ByVal Cust_ID, ByVal Cust_Grp_No, ByVal Cust_SSN, ByVal Cust_Name, ByVal Cust_Phone _
                                            , ByVal Cust_Fax, ByVal Cust_Address, ByVal Cust_Email, ByVal Notes, ByVal Contact_Person _
                                            , ByVal Contact_SSN, ByVal Contact_Mobile, ByVal Contact_Email, ByVal Cust_Max, ByVal Cust_Status_No, ByVal Discount _
                                            , ByVal Cust_Pay_Type, ByVal NeedStamp, ByVal TaxType, ByVal PriceType _
                                            , ByVal Client_Identifier_ID, ByVal Register_Date,
                                            ByVal PointsCard, ByVal StartDate, ByVal EndDate, ByVal Phone2, ByVal CityID, ByVal RegionID, ByVal BranchID,
                                            ByVal ExpirationCard, ByVal CVV2, ByVal country_ID, ByVal ZIP_ID, ByVal ApiVendor_id, ByVal BranchIDCallCenter, ByVal CompID) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim txt As String = "INSERT INTO Customers(Cust_ID, Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Phone  ,"
        txt &= " Cust_Fax, Cust_Address, Cust_Email, Notes, Contact_Person    , Contact_SSN, Contact_Mobile, Contact_Email, Cust_Max, Cust_Status_No, Discount, Cust_Pay_Type, NeedStamp,"
        txt &= " TaxType, PriceType, Client_Identifier_ID, Register_Date, PointsCard , StartDate,"
        txt &= "	EndDate	, Phone2	,CityID,	RegionID,	BranchID,ExpirationCard,CVV2,country_ID,ZIP_ID,ApiVendor_id,BranchIDCallCenter,CompID )"
        txt &= "VALUES    (@Cust_ID, @Cust_Grp_No, @Cust_SSN, @Cust_Name, @Cust_Phone  , @Cust_Fax, @Cust_Address, @Cust_Email, @Notes, @Contact_Person    , @Contact_SSN, @Contact_Mobile, @Contact_Email, @Cust_Max,"
        txt &= " @Cust_Status_No, @Discount, @Cust_Pay_Type, @NeedStamp, @TaxType, @PriceType, @Client_Identifier_ID, @Register_Date, @PointsCard , @StartDate,"
        txt &= "	@EndDate ,@Phone2	,@CityID,@RegionID,	@BranchID,@ExpirationCard,@CVV2,@country_ID,@ZIP_ID,@ApiVendor_id,@BranchIDCallCenter,@CompID )"

        oSqlCommand.CommandText = txt
        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.Parameters.AddWithValue("@Cust_ID", Cust_ID)
        oSqlCommand.Parameters.AddWithValue("@Cust_Grp_No", Cust_Grp_No)
        oSqlCommand.Parameters.AddWithValue("@Cust_SSN", Cust_SSN)
        oSqlCommand.Parameters.AddWithValue("@Cust_Name", Cust_Name)
        oSqlCommand.Parameters.AddWithValue("@Cust_Phone", Cust_Phone)
        ' IIf evaluates both branches before choosing, which does no harm here because both are
        ' plain values. An empty fax, address or email is stored as NULL, while the other text
        ' columns store an empty string as given.
        oSqlCommand.Parameters.AddWithValue("@Cust_Fax", IIf(Cust_Fax = "", DBNull.Value, Cust_Fax))
        oSqlCommand.Parameters.AddWithValue("@Cust_Address", IIf(Cust_Address = "", DBNull.Value, Cust_Address))
        oSqlCommand.Parameters.AddWithValue("@Cust_Email", IIf(Cust_Email = "", DBNull.Value, Cust_Email))
        oSqlCommand.Parameters.AddWithValue("@Notes", Notes)
        oSqlCommand.Parameters.AddWithValue("@Contact_Person", Contact_Person)
        oSqlCommand.Parameters.AddWithValue("@Contact_SSN", Contact_SSN)
        oSqlCommand.Parameters.AddWithValue("@Contact_Mobile", Contact_Mobile)
        oSqlCommand.Parameters.AddWithValue("@Contact_Email", Contact_Email)
        oSqlCommand.Parameters.AddWithValue("@Cust_Max", Cust_Max)
        oSqlCommand.Parameters.AddWithValue("@Cust_Status_No", Cust_Status_No)
        oSqlCommand.Parameters.AddWithValue("@Discount", Discount)
        oSqlCommand.Parameters.AddWithValue("@Cust_Pay_Type", Cust_Pay_Type)
        oSqlCommand.Parameters.AddWithValue("@NeedStamp", NeedStamp)
        oSqlCommand.Parameters.AddWithValue("@TaxType", TaxType)
        oSqlCommand.Parameters.AddWithValue("@PriceType", PriceType)
        oSqlCommand.Parameters.AddWithValue("@Client_Identifier_ID", Client_Identifier_ID)
        ' Register_Date, StartDate and EndDate store NULL for an empty string and otherwise go
        ' through CDate. CDate runs before the Try, so unparsable date text throws to the caller
        ' rather than returning 0.
        If Register_Date = "" Then
            oSqlCommand.Parameters.AddWithValue("@Register_Date", DBNull.Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@Register_Date", CDate(Register_Date))
        End If
        oSqlCommand.Parameters.AddWithValue("@PointsCard", PointsCard)
        If StartDate = "" Then
            oSqlCommand.Parameters.AddWithValue("@StartDate", DBNull.Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@StartDate", CDate(StartDate))
        End If
        If EndDate = "" Then
            oSqlCommand.Parameters.AddWithValue("@EndDate", DBNull.Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@EndDate", CDate(EndDate))
        End If
        oSqlCommand.Parameters.AddWithValue("@Phone2", Phone2)
        oSqlCommand.Parameters.AddWithValue("@CityID", CityID)
        oSqlCommand.Parameters.AddWithValue("@RegionID", RegionID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Parameters.AddWithValue("@ExpirationCard", ExpirationCard)
        oSqlCommand.Parameters.AddWithValue("@CVV2", CVV2)
        oSqlCommand.Parameters.AddWithValue("@country_ID", country_ID)
        oSqlCommand.Parameters.AddWithValue("@ZIP_ID", ZIP_ID)
        oSqlCommand.Parameters.AddWithValue("@ApiVendor_id", ApiVendor_id)
        oSqlCommand.Parameters.AddWithValue("@BranchIDCallCenter", BranchIDCallCenter)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)

        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0
        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            ' This is a single INSERT, so the transaction groups nothing further. A failure such
            ' as a constraint violation is caught, rolled back and reported as 0.
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            Tra.Commit()
            ' The function has no Return statement, so the value set through its name on either
            ' path is what the caller gets.
            TransferCust = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferCust = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns the branch users not yet central for this branch and company. The central ids from
    ''' GetAllUsersBranch each become one "Users_ID &lt;&gt; id" test, joined with And, so central
    ''' ids 3 and 7 leave branch users 3 and 7 out. With no central users, the filter is Users_ID
    ''' &lt;&gt; -1, so every branch user whose id is neither NULL nor -1 comes back. Only the
    ''' central ids filter the branch rows.
    ''' </summary>
    Public Shared Function GetBranchUsers(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim oDataTableUSersBranch As New DataTable
        Dim sSsql As String

        ' The exclusion list is read through ConStr before Cs is touched. If that read fails,
        ' GetAllUsersBranch returns an empty table, so the fallback filter applies and every
        ' branch user comes back.
        oDataTableUSersBranch = GetAllUsersBranch(CompID, BranchID)
        Dim Group As String = ""
        If oDataTableUSersBranch.Rows.Count = 0 Then
            Group = "WHERE Users_ID <> -1"
        Else
            ' Each id is appended as its text, with no quoting, one test per row. The first id
            ' starts the condition, and the loop from index 1 adds the rest, so a single central
            ' user gives only this first test.
            Group = "Users_ID <> " & oDataTableUSersBranch.Rows(0).Item("Users_ID")
            For i = 1 To oDataTableUSersBranch.Rows.Count - 1
                Group = Group & "And Users_ID <> " & oDataTableUSersBranch.Rows(i).Item("Users_ID")
            Next
            Group = "WHERE  " & Group
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSsql = "Select * FROM Users  " & Group
            oSqlCommand.CommandText = sSsql
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' A failed query is swallowed and the empty table is returned, the same result as
            ' having no new users.
            oSqlDataAdapter.Fill(oDataTable)

        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Returns the products from the database behind Cs whose P_ID CheckP_ID does not find through
    ''' ConStr, copied into the fixed schema of CreateTableProducts. CheckP_ID runs one query per
    ''' product, so the cost grows with the size of the product list.
    ''' </summary>
    Public Shared Function GetProducts(ByVal Cs As String, ByVal BranchID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTableUSersBranch As New DataTable

        ' GetAllProducts swallows its own errors, so an unreachable source database gives an empty
        ' source table and an empty result.
        oDataTableUSersBranch = GetAllProducts(Cs)
        If oDataTableUSersBranch.Rows.Count < 0 Then
        Else

            Dim dtTable As New DataTable
            dtTable = CreateTableProducts()
            For i = 0 To oDataTableUSersBranch.Rows.Count - 1
                Dim Chk As Boolean = False
                ' P_ID is passed as text. A product whose CheckP_ID call fails for any reason, not
                ' only because it is missing, is treated as missing and copied.
                Chk = CheckP_ID(oDataTableUSersBranch.Rows(i).Item("P_ID"), Cs)
                ' Before adding, NULL values of P_Min_Qnty, firstCost, lastcost, LowerCost and
                ' HeightCost are replaced by 0. IsScale becomes 0 when NULL and 1 for any non-NULL
                ' value. P_Max_Qnty is passed as text and converted by its Double column.
                If Chk = False Then
                    ' Values are added by position, so their order must match the column order in
                    ' CreateTableProducts exactly; a column inserted there needs its value
                    ' inserted at the same place here. Each value is converted to its column's
                    ' type on Add, and a value that cannot be converted throws out of this method.
                    dtTable.Rows.Add(oDataTableUSersBranch.Rows(i).Item("P_ID"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_SubCat_No"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Barcode"),
                                                 oDataTableUSersBranch.Rows(i).Item("p_SrlNo"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_ADesc"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Unit_No"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Cat_No"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Store_No"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Tax"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Price1"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Price2"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Price3"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Services"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Discount"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Current_Qnty"),
                                                 IIf(IsDBNull(oDataTableUSersBranch.Rows(i).Item("P_Min_Qnty")), 0, oDataTableUSersBranch.Rows(i).Item("P_Min_Qnty")),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Max_Qnty").ToString,
                                                 oDataTableUSersBranch.Rows(i).Item("P_Notes"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Start_Qty"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Cost"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_Points"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_EDesc"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_IsActive"),
                                                 oDataTableUSersBranch.Rows(i).Item("P_IsVisible"),
                                                 oDataTableUSersBranch.Rows(i).Item("Product_Quantity"),
                                                                        IIf(IsDBNull(oDataTableUSersBranch.Rows(i).Item("IsScale")), 0, 1),
                                                                        oDataTableUSersBranch.Rows(i).Item("UpperDiscount"),
                                                                        IIf(IsDBNull(oDataTableUSersBranch.Rows(i).Item("firstCost")), 0, oDataTableUSersBranch.Rows(i).Item("firstCost")),
                                                                        IIf(IsDBNull(oDataTableUSersBranch.Rows(i).Item("lastcost")), 0, oDataTableUSersBranch.Rows(i).Item("lastcost")),
                                                                        IIf(IsDBNull(oDataTableUSersBranch.Rows(i).Item("LowerCost")), 0, oDataTableUSersBranch.Rows(i).Item("LowerCost")),
                                                                        IIf(IsDBNull(oDataTableUSersBranch.Rows(i).Item("HeightCost")), 0, oDataTableUSersBranch.Rows(i).Item("HeightCost")),
                                                                        oDataTableUSersBranch.Rows(i).Item("SupplierNo"),
                                                                        oDataTableUSersBranch.Rows(i).Item("ValidPeriod"),
                                                                        oDataTableUSersBranch.Rows(i).Item("QtyLessThanZero"),
                                                                        oDataTableUSersBranch.Rows(i).Item("ManufacturingQty"),
                                                                            oDataTableUSersBranch.Rows(i).Item("Deducted_expense"), oDataTableUSersBranch.Rows(i).Item("DateValidPeriod"))


                End If

            Next
            ' The filtered copy is returned, holding only the products that CheckP_ID did not
            ' find.
            Return dtTable
        End If

        Return oDataTableUSersBranch
    End Function

    ''' <summary>
    ''' Reports whether a Products row with this P_ID exists in the database behind ConStr. An
    ''' absent product leaves the table empty, so Rows(0) throws inside the Try, and the Catch
    ''' leaves the result False. Any other query error gives False the same way.
    ''' </summary>
    Private Shared Function CheckP_ID(ByVal P_ID As String, ByVal Cs As String) As Boolean

        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim booReturn As Boolean = False
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " Select *  FROM Products where P_ID=@P_ID"
        oSqlCommand.Connection = oSqlConnection
        Dim oDataTable As New DataTable
        oSqlCommand.Parameters.AddWithValue("@P_ID", P_ID)
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)
            ' Only the first row is inspected. Because the WHERE clause matches P_ID by equality,
            ' any row found has a non-NULL P_ID, so finding a row means True.
            If Not IsDBNull(oDataTable.Rows(0)("P_ID")) Then
                booReturn = True
            End If
        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            oDataTable.Dispose()

        End Try
        Return booReturn

    End Function

    ''' <summary>
    ''' Builds an empty table with the Users columns and their types in a fixed order. Code that
    ''' fills it with Rows.Add by position must follow this order.
    ''' </summary>
    Public Shared Function CreateTable() As DataTable

        Dim objDataTable As New DataTable

        objDataTable.Columns.Add("Users_ID", GetType(Integer))
        objDataTable.Columns.Add("User_Login_Name", GetType(String))
        objDataTable.Columns.Add("User_Pw", GetType(String))
        objDataTable.Columns.Add("User_Full_Name", GetType(String))
        objDataTable.Columns.Add("User_Group_No", GetType(Integer))
        objDataTable.Columns.Add("User_Status", GetType(Integer))
        objDataTable.Columns.Add("Language_ID", GetType(Integer))
        objDataTable.Columns.Add("Phone_No", GetType(String))
        objDataTable.Columns.Add("Email_Address", GetType(String))
        objDataTable.Columns.Add("Address", GetType(String))
        objDataTable.Columns.Add("User_Birthdate", GetType(DateTime))
        objDataTable.Columns.Add("Hired_Date", GetType(DateTime))
        objDataTable.Columns.Add("img_Path", GetType(String))
        objDataTable.Columns.Add("EndShift", GetType(Integer))
        objDataTable.Columns.Add("BranchID", GetType(Integer))
        Return objDataTable

    End Function
    ''' <summary>
    ''' Builds the empty schema that GetProducts fills by position, so the column order here and the
    ''' argument order of its Rows.Add call must stay in step. The types set here decide how each
    ''' copied value is converted on Add; DateValidPeriod is the only Date column, and IsScale,
    ''' P_IsActive, P_IsVisible, QtyLessThanZero and Deducted_expense are Boolean.
    ''' </summary>
    Public Shared Function CreateTableProducts() As DataTable

        Dim objDataTable As New DataTable


        objDataTable.Columns.Add("P_ID", GetType(String))
        objDataTable.Columns.Add("P_SubCat_No", GetType(Integer))
        objDataTable.Columns.Add("P_Barcode", GetType(String))
        objDataTable.Columns.Add("p_SrlNo", GetType(String))
        objDataTable.Columns.Add("P_ADesc", GetType(String))
        objDataTable.Columns.Add("P_Unit_No", GetType(Integer))
        objDataTable.Columns.Add("P_Cat_No", GetType(String))
        objDataTable.Columns.Add("P_Store_No", GetType(Integer))
        objDataTable.Columns.Add("P_Tax", GetType(Integer))
        objDataTable.Columns.Add("P_Price1", GetType(Double))
        objDataTable.Columns.Add("P_Price2", GetType(Double))
        objDataTable.Columns.Add("P_Price3", GetType(Double))
        objDataTable.Columns.Add("P_Services", GetType(Double))
        objDataTable.Columns.Add("P_Discount", GetType(Double))
        objDataTable.Columns.Add("P_Current_Qnty", GetType(Double))
        objDataTable.Columns.Add("P_Min_Qnty", GetType(Double))
        objDataTable.Columns.Add("P_Max_Qnty", GetType(Double))
        objDataTable.Columns.Add("P_Notes", GetType(Double))
        objDataTable.Columns.Add("P_Start_Qty", GetType(Double))
        objDataTable.Columns.Add("P_Cost", GetType(Double))
        objDataTable.Columns.Add("P_Points", GetType(Double))
        objDataTable.Columns.Add("P_EDesc", GetType(String))
        objDataTable.Columns.Add("P_IsActive", GetType(Boolean))
        objDataTable.Columns.Add("P_IsVisible", GetType(Boolean))
        objDataTable.Columns.Add("Product_Quantity", GetType(Integer))
        objDataTable.Columns.Add("IsScale", GetType(Boolean))
        objDataTable.Columns.Add("UpperDiscount", GetType(Double))
        objDataTable.Columns.Add("firstCost", GetType(Double))
        objDataTable.Columns.Add("lastcost", GetType(Double))
        objDataTable.Columns.Add("LowerCost", GetType(Double))
        objDataTable.Columns.Add("HeightCost", GetType(Double))
        objDataTable.Columns.Add("SupplierNo", GetType(Integer))
        objDataTable.Columns.Add("ValidPeriod", GetType(Integer))
        objDataTable.Columns.Add("QtyLessThanZero", GetType(Boolean))
        objDataTable.Columns.Add("ManufacturingQty", GetType(Double))
        objDataTable.Columns.Add("Deducted_expense", GetType(Boolean))
        objDataTable.Columns.Add("DateValidPeriod", GetType(Date))

        Return objDataTable

    End Function
    Public Shared Function GetAllUsersBranch(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " Select *  FROM Users where CompId=@CompId And  BranchID=@BranchID"
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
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
    ''' Returns every row of Users from the database behind Cs, with no company or branch filter.
    ''' Errors give an empty table.
    ''' </summary>
    Public Shared Function GetAllUsersBranchCS(ByVal Cs As String) As DataTable
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " Select *  FROM Users"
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
    ''' Returns every row of Products from the database behind Cs, which is the list that
    ''' GetProducts filters. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetAllProducts(ByVal Cs As String) As DataTable
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = "Select *  FROM Products"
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
    ''' Inserts one user row through ConStr in its own transaction, returning 1 after commit and 0
    ''' after rollback. An empty birth date or hire date becomes NULL, and any other date goes
    ''' through CDate before the Try, so bad date text throws to the caller.
    ''' </summary>
    Public Shared Function TransferUsers(ByVal Users_ID, ByVal User_Login_Name, ByVal User_Pw, ByVal User_Full_Name, ByVal User_Group_No _
                                         , ByVal User_Status, ByVal Language_ID, ByVal Phone_No, ByVal Email_Address, ByVal Address _
                                         , ByVal User_Birthdate, ByVal Hired_Date, ByVal img_Path, ByVal EndShift, ByVal CompID, ByVal BranchID) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand

        oSqlCommand.CommandText = "INSERT INTO Users( Users_ID, User_Login_Name, User_Pw, User_Full_Name, User_Group_No, User_Status, Language_ID, Phone_No, Email_Address, "
        oSqlCommand.CommandText &= "Address, User_Birthdate, Hired_Date, img_Path, EndShift,CompID,BranchID) "
        oSqlCommand.CommandText &= "VALUES  ( @Users_ID, @User_Login_Name, @User_Pw, @User_Full_Name, @User_Group_No, @User_Status, @Language_ID, @Phone_No, @Email_Address, @Address, @User_Birthdate,"
        oSqlCommand.CommandText &= "@Hired_Date,@img_Path, @EndShift,@CompID,@BranchID) "
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@Users_ID", Users_ID)
        oSqlCommand.Parameters.AddWithValue("@User_Login_Name", User_Login_Name)
        oSqlCommand.Parameters.AddWithValue("@User_Pw", User_Pw)
        oSqlCommand.Parameters.AddWithValue("@User_Full_Name", User_Full_Name)
        oSqlCommand.Parameters.AddWithValue("@User_Group_No", User_Group_No)
        oSqlCommand.Parameters.AddWithValue("@User_Status", User_Status)
        oSqlCommand.Parameters.AddWithValue("@Language_ID", Language_ID)
        oSqlCommand.Parameters.AddWithValue("@Phone_No", Phone_No)
        oSqlCommand.Parameters.AddWithValue("@Email_Address", Email_Address)
        oSqlCommand.Parameters.AddWithValue("@Address", Address)
        If User_Birthdate = "" Then
            oSqlCommand.Parameters.AddWithValue("@User_Birthdate", DBNull.Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@User_Birthdate", CDate(User_Birthdate))
        End If
        If Hired_Date = "" Then
            oSqlCommand.Parameters.AddWithValue("@Hired_Date", DBNull.Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@Hired_Date", CDate(Hired_Date))
        End If
        oSqlCommand.Parameters.AddWithValue("@img_Path", img_Path)
        oSqlCommand.Parameters.AddWithValue("@EndShift", EndShift)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0
        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            Tra.Commit()
            TransferUsers = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferUsers = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns the UserPremissions rows, read through Cs, whose User_ID matches any Users_ID in
    ''' Usersdt. Usersdt needs a Users_ID column, which the Users tables from GetBranchUsers and
    ''' GetAllUsersBranchCS have.
    ''' </summary>
    Public Shared Function GetBranchUsersPermissions(ByVal Cs As String, ByVal Usersdt As DataTable, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable

        Dim sSsql As String
        Dim Group As String = ""
        If Usersdt.Rows.Count > 0 Then
            ' The tests are joined with OR, one per row, and each id is appended as its text.
            ' Users 4 and 9 give WHERE User_ID = 4 OR User_ID = 9.
            Group = " User_ID = " & Usersdt.Rows(0).Item("Users_ID")
            For i = 1 To Usersdt.Rows.Count - 1
                Group = Group & " OR User_ID = " & Usersdt.Rows(i).Item("Users_ID")
            Next
            Group = "WHERE " & Group
        Else
            ' With no users, the filter matches only a User_ID of -1, which yields no permissions
            ' unless such a row exists.
            Group = "WHERE User_ID = -1 "
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSsql = "SELECT * FROM UserPremissions  " & Group
            oSqlCommand.CommandText = sSsql
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Errors are swallowed and give an empty table.
            oSqlDataAdapter.Fill(oDataTable)

        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Inserts one UserPremissions row through ConStr in its own transaction, returning 1 on commit
    ''' and 0 after rollback. Every value is bound as given, so nothing is mapped to NULL in this
    ''' method.
    ''' </summary>
    Public Shared Function TransferUsersPermissions(ByVal User_ID, ByVal StaffMeals_Password, ByVal Sample_Password, ByVal ReturnProduct_Password, ByVal DeleteItemOfGrid_Password _
                                 , ByVal OpenCash_Password, ByVal Wasted_Password, ByVal MaxDiscoun_Per, ByVal AllowOpenCash, ByVal AllowStaffOperation _
                                 , ByVal AllowSampleOperation,
                       ByVal AllowReturnProductOperation, ByVal AllowWastedOperation, ByVal AllowDiscounOperation _
                        , ByVal PrintInvoice, ByVal AllowPrintInvoice, ByVal AllowPremissionsEdit, ByVal AllowPremissionDelete _
                        , ByVal AllowPremissionAdd,
                         ByVal ReceiptVouchaers, ByVal AllowReceiptVouchaers, ByVal PWAddNewItem, ByVal AllowAddNewItem _
                          , ByVal PrintProforma,
                           ByVal AllowPrintProforma, ByVal ChangePrice, ByVal AllowChangePrice, ByVal AllowEDitPriceCustomer _
                           , ByVal AllowChangeSalePrice,
                            ByVal PasswordChangeSalePrice, ByVal ChangeTotal, ByVal PrintGiftVoucher, ByVal OnlyReturnProcess _
                            , ByVal AddIssues,
                             ByVal AddPurchases, ByVal AddReceipts, ByVal AddReturnPurchases, ByVal AddTransfer _
                              , ByVal PrintBarcode,
                                ByVal ExitFromSalesScreen, ByVal GetBackup, ByVal PasswordDeleteItems, ByVal OperSalesReport _
                                , ByVal ChangePermitions,
                                 ByVal AllowManufacturingQty, ByVal Gifts, ByVal Gifts_Valus _
                                , ByVal ReceivablesSales,
                                 ByVal ShowStoreSale, ByVal ShowProducts _
                                 , ByVal CaptenBackgroundHoldColor, ByVal CaptenNameHoldColor _
                                 , ByVal PWDBtnSplit, ByVal PwdChangeQty, ByVal NoRePrintInvoices, ByVal CompID, ByVal BranchID) As Integer

        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim txt As String = "INSERT INTO UserPremissions( User_ID,StaffMeals_Password,Sample_Password,ReturnProduct_Password,DeleteItemOfGrid_Password" &
            ",OpenCash_Password,Wasted_Password,MaxDiscoun_Per,AllowOpenCash,AllowStaffOperation,AllowSampleOperation" &
            ",AllowReturnProductOperation,AllowWastedOperation,AllowDiscounOperation,PrintInvoice,AllowPrintInvoice,AllowPremissionsEdit,AllowPremissionDelete" &
            ",AllowPremissionAdd,ReceiptVouchaers,AllowReceiptVouchaers,PWAddNewItem,AllowAddNewItem,PrintProforma,AllowPrintProforma,ChangePrice,AllowChangePrice" &
            ",AllowEDitPriceCustomer,AllowChangeSalePrice,PasswordChangeSalePrice,ChangeTotal,PrintGiftVoucher,OnlyReturnProcess,AddIssues,AddPurchases,AddReceipts" &
            ",AddReturnPurchases,AddTransfer,PrintBarcode,ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty,Gifts" &
            ",Gifts_Valus,ReceivablesSales,ShowStoreSale,ShowProducts,CaptenBackgroundHoldColor,CaptenNameHoldColor,PWDBtnSplit,PwdChangeQty,NoRePrintInvoices,CompID,BranchID " &
            ") VALUES  " &
            "( @User_ID,@StaffMeals_Password,@Sample_Password,@ReturnProduct_Password,@DeleteItemOfGrid_Password" &
            ",@OpenCash_Password,@Wasted_Password,@MaxDiscoun_Per,@AllowOpenCash,@AllowStaffOperation,@AllowSampleOperation" &
            ",@AllowReturnProductOperation,@AllowWastedOperation,@AllowDiscounOperation,@PrintInvoice,@AllowPrintInvoice,@AllowPremissionsEdit,@AllowPremissionDelete" &
            ",@AllowPremissionAdd,@ReceiptVouchaers,@AllowReceiptVouchaers,@PWAddNewItem,@AllowAddNewItem,@PrintProforma,@AllowPrintProforma,@ChangePrice,@AllowChangePrice" &
            ",@AllowEDitPriceCustomer,@AllowChangeSalePrice,@PasswordChangeSalePrice,@ChangeTotal,@PrintGiftVoucher,@OnlyReturnProcess,@AddIssues,@AddPurchases,@AddReceipts" &
            ",@AddReturnPurchases,@AddTransfer,@PrintBarcode,@ExitFromSalesScreen,@GetBackup,@PasswordDeleteItems,@OperSalesReport,@ChangePermitions,@AllowManufacturingQty,@Gifts" &
            ",@Gifts_Valus,@ReceivablesSales,@ShowStoreSale,@ShowProducts,@CaptenBackgroundHoldColor,@CaptenNameHoldColor,@PWDBtnSplit,@PwdChangeQty,@NoRePrintInvoices,@CompID,@BranchID " &
            ") "
        oSqlCommand.CommandText = txt
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@User_ID", User_ID)
        oSqlCommand.Parameters.AddWithValue("@StaffMeals_Password", StaffMeals_Password)
        oSqlCommand.Parameters.AddWithValue("@Sample_Password", Sample_Password)
        oSqlCommand.Parameters.AddWithValue("@ReturnProduct_Password", ReturnProduct_Password)
        oSqlCommand.Parameters.AddWithValue("@DeleteItemOfGrid_Password", DeleteItemOfGrid_Password)
        oSqlCommand.Parameters.AddWithValue("@OpenCash_Password", OpenCash_Password)
        oSqlCommand.Parameters.AddWithValue("@Wasted_Password", Wasted_Password)
        oSqlCommand.Parameters.AddWithValue("@MaxDiscoun_Per", MaxDiscoun_Per)
        oSqlCommand.Parameters.AddWithValue("@AllowOpenCash", AllowOpenCash)
        oSqlCommand.Parameters.AddWithValue("@AllowStaffOperation", AllowStaffOperation)
        oSqlCommand.Parameters.AddWithValue("@AllowSampleOperation", AllowSampleOperation)
        oSqlCommand.Parameters.AddWithValue("@AllowReturnProductOperation", AllowReturnProductOperation)
        oSqlCommand.Parameters.AddWithValue("@AllowWastedOperation", AllowWastedOperation)
        oSqlCommand.Parameters.AddWithValue("@AllowDiscounOperation", AllowDiscounOperation)
        oSqlCommand.Parameters.AddWithValue("@PrintInvoice", PrintInvoice)
        oSqlCommand.Parameters.AddWithValue("@AllowPrintInvoice", AllowPrintInvoice)
        oSqlCommand.Parameters.AddWithValue("@AllowPremissionsEdit", AllowPremissionsEdit)
        oSqlCommand.Parameters.AddWithValue("@AllowPremissionDelete", AllowPremissionDelete)
        oSqlCommand.Parameters.AddWithValue("@AllowPremissionAdd", AllowPremissionAdd)
        oSqlCommand.Parameters.AddWithValue("@ReceiptVouchaers", ReceiptVouchaers)
        oSqlCommand.Parameters.AddWithValue("@AllowReceiptVouchaers", AllowReceiptVouchaers)
        oSqlCommand.Parameters.AddWithValue("@PWAddNewItem", PWAddNewItem)
        oSqlCommand.Parameters.AddWithValue("@AllowAddNewItem", AllowAddNewItem)
        oSqlCommand.Parameters.AddWithValue("@PrintProforma", PrintProforma)
        oSqlCommand.Parameters.AddWithValue("@AllowPrintProforma", AllowPrintProforma)
        oSqlCommand.Parameters.AddWithValue("@ChangePrice", ChangePrice)
        oSqlCommand.Parameters.AddWithValue("@AllowChangePrice", AllowChangePrice)
        oSqlCommand.Parameters.AddWithValue("@AllowEDitPriceCustomer", AllowEDitPriceCustomer)
        oSqlCommand.Parameters.AddWithValue("@AllowChangeSalePrice", AllowChangeSalePrice)
        oSqlCommand.Parameters.AddWithValue("@PasswordChangeSalePrice", PasswordChangeSalePrice)
        oSqlCommand.Parameters.AddWithValue("@ChangeTotal", ChangeTotal)
        oSqlCommand.Parameters.AddWithValue("@PrintGiftVoucher", PrintGiftVoucher)
        oSqlCommand.Parameters.AddWithValue("@OnlyReturnProcess", OnlyReturnProcess)
        oSqlCommand.Parameters.AddWithValue("@AddIssues", AddIssues)
        oSqlCommand.Parameters.AddWithValue("@AddPurchases", AddPurchases)
        oSqlCommand.Parameters.AddWithValue("@AddReceipts", AddReceipts)
        oSqlCommand.Parameters.AddWithValue("@AddReturnPurchases", AddReturnPurchases)
        oSqlCommand.Parameters.AddWithValue("@AddTransfer", AddTransfer)
        oSqlCommand.Parameters.AddWithValue("@PrintBarcode", PrintBarcode)
        oSqlCommand.Parameters.AddWithValue("@ExitFromSalesScreen", ExitFromSalesScreen)
        oSqlCommand.Parameters.AddWithValue("@GetBackup", GetBackup)
        oSqlCommand.Parameters.AddWithValue("@PasswordDeleteItems", PasswordDeleteItems)
        oSqlCommand.Parameters.AddWithValue("@OperSalesReport", OperSalesReport)
        oSqlCommand.Parameters.AddWithValue("@ChangePermitions", ChangePermitions)
        oSqlCommand.Parameters.AddWithValue("@AllowManufacturingQty", AllowManufacturingQty)
        oSqlCommand.Parameters.AddWithValue("@Gifts", Gifts)
        oSqlCommand.Parameters.AddWithValue("@Gifts_Valus", Gifts_Valus)
        oSqlCommand.Parameters.AddWithValue("@ReceivablesSales", ReceivablesSales)
        oSqlCommand.Parameters.AddWithValue("@ShowStoreSale", ShowStoreSale)
        oSqlCommand.Parameters.AddWithValue("@ShowProducts", ShowProducts)
        ' From here the names lack the @ prefix. SqlClient adds the prefix when it sends the
        ' command, so these still bind to @CaptenBackgroundHoldColor and the rest of the VALUES
        ' list.
        oSqlCommand.Parameters.AddWithValue("CaptenBackgroundHoldColor", CaptenBackgroundHoldColor)
        oSqlCommand.Parameters.AddWithValue("CaptenNameHoldColor", CaptenNameHoldColor)
        oSqlCommand.Parameters.AddWithValue("PWDBtnSplit", PWDBtnSplit)
        oSqlCommand.Parameters.AddWithValue("PwdChangeQty", PwdChangeQty)
        oSqlCommand.Parameters.AddWithValue("NoRePrintInvoices", NoRePrintInvoices)
        oSqlCommand.Parameters.AddWithValue("CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("BranchID", BranchID)

        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0
        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            Tra.Commit()
            TransferUsersPermissions = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferUsersPermissions = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns the branch customer groups not yet central for this branch and company, built like
    ''' GetBranchUsers. There is one "&lt;&gt; id" test per central group, joined with And, or
    ''' Cust_Group_ID &lt;&gt; -1 when there are none.
    ''' </summary>
    Public Shared Function GetBranchCustomersGroup(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim oDataTableUSersBranch As New DataTable
        Dim sSsql As String

        ' The exclusion list is read through ConStr. If that read fails, it yields no ids, so the
        ' fallback filter returns every branch group.
        oDataTableUSersBranch = GetAllCustGroupsBranch(CompID, BranchID)
        Dim Group As String = ""
        If oDataTableUSersBranch.Rows.Count > 0 Then
            ' Ids are appended as text, one test per row, so a single central group gives only
            ' this first test.
            Group = "Cust_Group_ID <> " & oDataTableUSersBranch.Rows(0).Item("Cust_Group_ID")
            For i = 1 To oDataTableUSersBranch.Rows.Count - 1
                Group = Group & "And Cust_Group_ID <> " & oDataTableUSersBranch.Rows(i).Item("Cust_Group_ID")
            Next
            Group = "WHERE  " & Group
        Else
            Group = "WHERE Cust_Group_ID <> -1 "
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSsql = "SELECT * FROM CustomersGroups  " & Group
            oSqlCommand.CommandText = sSsql
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Errors are swallowed and give an empty table, the same result as having no new
            ' groups.
            oSqlDataAdapter.Fill(oDataTable)

        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Returns the MainCategories rows, read through Cs, whose Cat_ID is not among the categories
    ''' that GetAllMainCategoryBranch finds through ConStr for this company and branch. Central
    ''' categories 2 and 5 give two And-joined inequality tests that leave those two ids out. With
    ''' no central categories, the filter is Cat_ID &lt;&gt; -1, so every category whose id is
    ''' neither NULL nor -1 comes back.
    ''' </summary>
    Public Shared Function GetMainCategory(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim oDataTableUSersBranch As New DataTable
        Dim sSsql As String

        oDataTableUSersBranch = GetAllMainCategoryBranch(CompID, BranchID)
        Dim Group As String = ""
        If oDataTableUSersBranch.Rows.Count > 0 Then
            Group = "Cat_ID <> " & oDataTableUSersBranch.Rows(0).Item("Cat_ID")
            For i = 1 To oDataTableUSersBranch.Rows.Count - 1
                Group = Group & "And Cat_ID <> " & oDataTableUSersBranch.Rows(i).Item("Cat_ID")
            Next
            Group = "WHERE  " & Group
        Else
            Group = "WHERE Cat_ID <> -1 "

        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSsql = "SELECT * FROM MainCategories  " & Group
            oSqlCommand.CommandText = sSsql
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Errors are swallowed, so a failed read looks the same as having no new categories.
            oSqlDataAdapter.Fill(oDataTable)

        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Returns the branch sale points not yet central, built the same way. An empty central list
    ''' gives Point_ID &lt;&gt; -1, which returns every branch point whose id is neither NULL nor -1.
    ''' </summary>
    Public Shared Function GetPoints(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim oDataTableUSersBranch As New DataTable
        Dim sSsql As String

        ' The central sale points for this company and branch come from GetAllPointsBranch through
        ' ConStr, before the branch rows are read through Cs.
        oDataTableUSersBranch = GetAllPointsBranch(CompID, BranchID)
        Dim Group As String = ""
        If oDataTableUSersBranch.Rows.Count > 0 Then
            Group = "Point_ID <> " & oDataTableUSersBranch.Rows(0).Item("Point_ID")
            For i = 1 To oDataTableUSersBranch.Rows.Count - 1
                Group = Group & "And Point_ID <> " & oDataTableUSersBranch.Rows(i).Item("Point_ID")
            Next
            Group = "WHERE  " & Group
        Else
            Group = "WHERE Point_ID <> -1 "
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSsql = "SELECT * FROM Points_Informations  " & Group
            oSqlCommand.CommandText = sSsql
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Errors are swallowed and give an empty table.
            oSqlDataAdapter.Fill(oDataTable)

        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Returns the SubCategories rows, read through Cs, whose Sub_Cat_ID is not among those that
    ''' GetAllSubCategoryBranch finds through ConStr for this company and branch. The filter has one
    ''' And-joined inequality per central id, or Sub_Cat_ID &lt;&gt; -1 when there are none. A
    ''' failed central read gives the fallback filter, and a failed branch read gives an empty
    ''' table.
    ''' </summary>
    Public Shared Function GetSubCategory(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim oDataTableUSersBranch As New DataTable
        Dim sSsql As String

        oDataTableUSersBranch = GetAllSubCategoryBranch(CompID, BranchID)
        Dim Group As String = ""
        If oDataTableUSersBranch.Rows.Count > 0 Then
            Group = "Sub_Cat_ID <> " & oDataTableUSersBranch.Rows(0).Item("Sub_Cat_ID")
            For i = 1 To oDataTableUSersBranch.Rows.Count - 1
                Group = Group & "And Sub_Cat_ID <> " & oDataTableUSersBranch.Rows(i).Item("Sub_Cat_ID")
            Next
            Group = "WHERE  " & Group
        Else
            Group = "WHERE Sub_Cat_ID <> -1 "
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSsql = "SELECT * FROM SubCategories  " & Group
            oSqlCommand.CommandText = sSsql
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(oDataTable)

        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function

    ''' <summary>
    ''' Returns the branch stores not yet central, built the same way. An empty central list gives
    ''' Store_ID &lt;&gt; -1, which returns every branch store whose id is neither NULL nor -1.
    ''' </summary>
    Public Shared Function GetStore(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Dim oSqlCommand As New SqlCommand
        Dim oSqlConnection As New SqlConnection(Cs)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim oDataTable As New DataTable
        Dim oDataTableUSersBranch As New DataTable
        Dim sSsql As String

        ' The central stores for this company and branch come from GetAllStoreBranch through
        ' ConStr, and each of their Store_ID values becomes one inequality test.
        oDataTableUSersBranch = GetAllStoreBranch(CompID, BranchID)
        Dim Group As String = ""
        If oDataTableUSersBranch.Rows.Count > 0 Then
            Group = "Store_ID <> " & oDataTableUSersBranch.Rows(0).Item("Store_ID")
            For i = 1 To oDataTableUSersBranch.Rows.Count - 1
                Group = Group & "And Store_ID <> " & oDataTableUSersBranch.Rows(i).Item("Store_ID")
            Next
            Group = "WHERE  " & Group
        Else
            Group = "WHERE Store_ID <> -1 "
        End If
        Try
            oSqlCommand = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            oSqlCommand.Connection = oSqlConnection
            sSsql = "SELECT * FROM Stores  " & Group
            oSqlCommand.CommandText = sSsql
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Errors are swallowed and give an empty table.
            oSqlDataAdapter.Fill(oDataTable)
        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return oDataTable
    End Function
    ''' <summary>
    ''' Returns the CustomersGroups rows stored through ConStr for one branch and company, which
    ''' GetBranchCustomersGroup uses as its exclusion list. Errors give an empty table, and the
    ''' caller then falls back to its -1 filter.
    ''' </summary>
    Public Shared Function GetAllCustGroupsBranch(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " SELECT *  FROM CustomersGroups where BranchID=@BranchID and CompID=@CompID"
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
    ''' Returns the MainCategories rows stored through ConStr for one branch and company, which
    ''' GetMainCategory uses as its exclusion list. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetAllMainCategoryBranch(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " SELECT *  FROM MainCategories where BranchID=@BranchID and CompID=@CompID"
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
    ''' Returns the Points_Informations rows stored through ConStr for one branch and company, which
    ''' GetPoints uses as its exclusion list. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetAllPointsBranch(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " SELECT *  FROM Points_Informations where BranchID=@BranchID and CompID=@CompID"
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
    ''' Returns the SubCategories rows stored through ConStr for one branch and company, which
    ''' GetSubCategory uses as its exclusion list. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetAllSubCategoryBranch(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " SELECT *  FROM SubCategories where BranchID=@BranchID and CompID=@CompID"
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
    ''' Returns the Stores rows stored through ConStr for one branch and company, which GetStore
    ''' uses as its exclusion list. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetAllStoreBranch(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = " SELECT *  FROM Stores where BranchID=@BranchID and CompID=@CompID"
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
    ''' Inserts one customer group through ConStr in its own transaction, returning 1 on commit and
    ''' 0 after rollback. All eight values are bound as given.
    ''' </summary>
    Public Shared Function TransferCustGroup(ByVal Cust_Group_ID, ByVal Cust_Group_Name, ByVal Cust_Group_Status, ByVal Cust_Group_Discount _
                                             , ByVal Cust_Group_NameEng, ByVal IsSyriaCust, ByVal BranchID, ByVal CompID) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand

        oSqlCommand.CommandText = "INSERT INTO CustomersGroups( Cust_Group_ID, Cust_Group_Name, Cust_Group_Status, Cust_Group_Discount, Cust_Group_NameEng, IsSyriaCust, BranchID ,CompID) "
        oSqlCommand.CommandText &= "VALUES  ( @Cust_Group_ID, @Cust_Group_Name, @Cust_Group_Status, @Cust_Group_Discount, @Cust_Group_NameEng, @IsSyriaCust, @BranchID ,@CompID) "
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@Cust_Group_ID", Cust_Group_ID)
        oSqlCommand.Parameters.AddWithValue("@Cust_Group_Name", Cust_Group_Name)
        oSqlCommand.Parameters.AddWithValue("@Cust_Group_Status", Cust_Group_Status)
        oSqlCommand.Parameters.AddWithValue("@Cust_Group_Discount", Cust_Group_Discount)
        oSqlCommand.Parameters.AddWithValue("@Cust_Group_NameEng", Cust_Group_NameEng)
        oSqlCommand.Parameters.AddWithValue("@IsSyriaCust", IsSyriaCust)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)

        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0
        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            Tra.Commit()
            TransferCustGroup = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferCustGroup = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try

    End Function
    Public Shared Function TransferMAinCategory(ByVal Cat_ID, ByVal Cat_ADesc, ByVal Cat_EDesc, ByVal CompID, ByVal BranchID) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.StoredProcedure
        oSqlCommand.CommandText = "SP_AddNew_MainCategory"

        oSqlCommand.Parameters.AddWithValue("@CatID", Cat_ID)
        oSqlCommand.Parameters.AddWithValue("@CatADesc", Cat_ADesc)
        oSqlCommand.Parameters.AddWithValue("@CatEDesc", Cat_EDesc)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0
        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            Tra.Commit()
            TransferMAinCategory = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferMAinCategory = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try


    End Function

    ''' <summary>
    ''' Inserts one SubCategories row through ConStr in its own transaction. With no As clause, the
    ''' function returns an Object holding 1 after commit or 0 after rollback.
    ''' </summary>
    Public Shared Function TransferSubCategory(ByVal subCatID, ByVal SubCatADesc, ByVal SubCatEDesc, ByVal CatNo, ByVal SubCatImage, ByVal SubCatPrinter, ByVal SecondaryPrinter, ByVal IsCombo, ByVal MainCategory_ID, ByVal IsVisible, ByVal IsVisibleInPurchases, ByVal CompId, ByVal BranchId)
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.Text
        oSqlCommand.CommandText = "Insert INTO SubCategories(Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, Secondary_Printer, IsCombo, MainCategory_ID, IsVisible,IsVisibleInPurchases,CompID,BranchID) Values (@SubCatID, @SubCatADesc, @SubCatEDesc, @CatNo, @SubCatImage, @SubCatPrinter, @SecondaryPrinter,@IsCombo,@MainCategory_ID,@IsVisible,@IsVisibleInPurchases,@CompID,@BranchID)"

        oSqlCommand.Parameters.AddWithValue("@SubCatID", subCatID)
        oSqlCommand.Parameters.AddWithValue("@SubCatADesc", SubCatADesc)
        oSqlCommand.Parameters.AddWithValue("@SubCatEDesc", SubCatEDesc)

        oSqlCommand.Parameters.AddWithValue("@CatNo", CatNo)
        oSqlCommand.Parameters.AddWithValue("@SubCatImage", SubCatImage)
        ' A SubCatPrinter of "-1" stores NULL instead of a printer value.
        If SubCatPrinter <> "-1" Then
            oSqlCommand.Parameters.AddWithValue("@SubCatPrinter", SubCatPrinter)
        Else
            oSqlCommand.Parameters.AddWithValue("@SubCatPrinter", DBNull.Value)
        End If
        ' SecondaryPrinter becomes NULL only when it is Nothing. An empty string is stored as an
        ' empty string, and DBNull.Value passes through as NULL.
        If Not IsNothing(SecondaryPrinter) Then
            oSqlCommand.Parameters.AddWithValue("@SecondaryPrinter", SecondaryPrinter)
        Else
            oSqlCommand.Parameters.AddWithValue("@SecondaryPrinter", DBNull.Value)
        End If

        oSqlCommand.Parameters.AddWithValue("@IsCombo", IsCombo)
        oSqlCommand.Parameters.AddWithValue("@MainCategory_ID", MainCategory_ID)
        oSqlCommand.Parameters.AddWithValue("@IsVisible", IsVisible)
        oSqlCommand.Parameters.AddWithValue("@IsVisibleInPurchases", IsVisibleInPurchases)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompId)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchId)

        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0
        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            Tra.Commit()
            TransferSubCategory = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferSubCategory = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try
    End Function
    Public Shared Function TransferStores(ByVal StoreID, ByVal StoreAName, ByVal StoreEName, ByVal StoreAddress, ByVal StorePhone1 _
                                          , ByVal StorePhone2, ByVal Notes, ByVal SalesStore, ByVal PurchasesStore, ByVal CostAccount,
                                          ByVal BranchNo, ByVal CompID) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.StoredProcedure
        oSqlCommand.CommandText = "SP_AddNew_Store"

        oSqlCommand.Parameters.AddWithValue("@StoreID", StoreID)
        oSqlCommand.Parameters.AddWithValue("@StoreAName", StoreAName)
        oSqlCommand.Parameters.AddWithValue("@StoreEName", StoreEName)
        oSqlCommand.Parameters.AddWithValue("@StoreAddress", StoreAddress)
        oSqlCommand.Parameters.AddWithValue("@StorePhone1", StorePhone1)
        oSqlCommand.Parameters.AddWithValue("@StorePhone2", StorePhone2)
        oSqlCommand.Parameters.AddWithValue("@StoreNotes", Notes)
        oSqlCommand.Parameters.AddWithValue("@SalesStore", SalesStore)
        oSqlCommand.Parameters.AddWithValue("@PurchasesStore", PurchasesStore)
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)

        ' CostAccount is the only argument that maps an empty string to NULL; every other argument
        ' is sent as given.
        If CostAccount = "" Then
            oSqlCommand.Parameters.AddWithValue("@CostAccount", DBNull.Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@CostAccount", CostAccount)
        End If
        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0
        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            Tra.Commit()
            TransferStores = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferStores = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Inserts one product through ConStr with a plain INSERT and no transaction. Unlike the other
    ''' Transfer methods, it returns 0 when the insert succeeds and 1 when it throws, so callers
    ''' must test for 0.
    ''' </summary>
    Public Shared Function TransferProduct(ByVal P_ID, ByVal P_SubCat_No, ByVal P_Barcode, ByVal p_SrlNo, ByVal P_ADesc, ByVal P_Unit_No _
                                , ByVal P_Cat_No, ByVal P_Store_No, ByVal P_Tax, ByVal P_Price1, ByVal P_Price2, ByVal P_Price3 _
                                , ByVal P_Services, ByVal P_Discount, ByVal P_Current_Qnty, ByVal P_Min_Qnty, ByVal P_Max_Qnty, ByVal P_Notes _
                               , ByVal P_Start_Qty, ByVal P_Cost, ByVal P_Points, ByVal P_EDesc, ByVal P_IsActive, ByVal Product_Quantity, ByVal IsScale,
                               ByVal UpperDiscount, ByVal firstCost, ByVal lastcost, ByVal LowerCost, ByVal HeightCost, ByVal SupplierNo, ByVal ValidPeriod,
                               ByVal QtyLessThanZero, ByVal ManufacturingQty, ByVal Deducted_expense, ByVal DateDayCount, ByVal P_IsVisible) As Integer

        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.CommandText = "Insert Into Products(P_ID, P_BarCode, P_srlNo, p_ADesc, P_Unit_No, P_Store_No, P_Cat_No, " &
                                    "  P_SubCat_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty, " &
                                      " P_Max_Qnty, P_Notes, P_Start_Qty, P_Cost, P_Points, P_Services, P_Discount, P_EDesc, " &
                                      "P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost,DisplayScreenImage,SupplierNo,ValidPeriod,QtyLessThanZero,Deducted_expense , " &
                                      "DateValidPeriod)  " &
                                      " Values" &
                                      "(@PID, @PBarcode, @PSrl, @PADesc, @PUnitNo, @PStoreNo, @PCatNo, 	  @PSubCatNo, @PTax, @Price1, @Price2, @Price3, @PCurrentQnty, @PMinQnty," &
                                      "	  @PMaxQnty, @PNotes, @PStartQty, @PCost, @PPoints,@P_Services ,@P_Discount, @P_EDesc ,@P_IsActive ,@P_IsVisible ,@P_ImagePath ," &
                                      "@Product_Quantity ,@IsScale ,@UpperDiscount, @firstCost ,@lastcost ,@LowerCost ,@HeightCost,@DisplayScreenImagePath,@SupplierNo,@ValidPeriod,@QtyLessThanZero,@Deducted_expense,@DateValidPeriod)"

        oSqlCommand.Parameters.AddWithValue("@PID", P_ID)
        oSqlCommand.Parameters.AddWithValue("@PBarcode", P_Barcode)
        oSqlCommand.Parameters.AddWithValue("@PSrl", p_SrlNo)
        oSqlCommand.Parameters.AddWithValue("@PADesc", P_ADesc)
        oSqlCommand.Parameters.AddWithValue("@PStartQty", P_Start_Qty)
        oSqlCommand.Parameters.AddWithValue("@PCost", P_Cost)
        oSqlCommand.Parameters.AddWithValue("@PPoints", P_Points)
        oSqlCommand.Parameters.AddWithValue("@PUnitNo", P_Unit_No)
        oSqlCommand.Parameters.AddWithValue("@PCatNo", P_Cat_No)
        oSqlCommand.Parameters.AddWithValue("@PSubCatNo", P_SubCat_No)
        oSqlCommand.Parameters.AddWithValue("@PStoreNo", P_Store_No)
        oSqlCommand.Parameters.AddWithValue("@PTax", P_Tax)
        oSqlCommand.Parameters.AddWithValue("@Price1", P_Price1)
        oSqlCommand.Parameters.AddWithValue("@Price2", P_Price2)
        oSqlCommand.Parameters.AddWithValue("@Price3", P_Price3)
        oSqlCommand.Parameters.AddWithValue("@PCurrentQnty", P_Current_Qnty)
        oSqlCommand.Parameters.AddWithValue("@PMinQnty", P_Min_Qnty)
        oSqlCommand.Parameters.AddWithValue("@PMaxQnty", P_Max_Qnty)
        oSqlCommand.Parameters.AddWithValue("@PNotes", P_Notes)

        oSqlCommand.Parameters.AddWithValue("@P_Services", P_Services)
        oSqlCommand.Parameters.AddWithValue("@P_Discount", P_Discount)
        oSqlCommand.Parameters.AddWithValue("@P_EDesc", P_EDesc)
        oSqlCommand.Parameters.AddWithValue("@P_IsActive", P_IsActive)
        oSqlCommand.Parameters.AddWithValue("@P_IsVisible", P_IsVisible)
        ' No image arguments are taken, so both image path columns always receive NULL.
        oSqlCommand.Parameters.AddWithValue("@P_ImagePath", DBNull.Value)
        oSqlCommand.Parameters.AddWithValue("@DisplayScreenImagePath", DBNull.Value)

        oSqlCommand.Parameters.AddWithValue("@Product_Quantity", Product_Quantity)
        oSqlCommand.Parameters.AddWithValue("@IsScale", IsScale)
        oSqlCommand.Parameters.AddWithValue("@UpperDiscount", UpperDiscount)
        oSqlCommand.Parameters.AddWithValue("@firstCost", firstCost)
        oSqlCommand.Parameters.AddWithValue("@lastcost", lastcost)
        oSqlCommand.Parameters.AddWithValue("@LowerCost", LowerCost)
        oSqlCommand.Parameters.AddWithValue("@HeightCost", HeightCost)
        oSqlCommand.Parameters.AddWithValue("@ValidPeriod", ValidPeriod)
        oSqlCommand.Parameters.AddWithValue("@QtyLessThanZero", QtyLessThanZero)
        oSqlCommand.Parameters.AddWithValue("@Deducted_expense", Deducted_expense)
        ' If DateDayCount equals the blank pattern "   /   /", NULL is stored. Any other value
        ' goes through CDate and is sent as month/day/year text, which the server parses according
        ' to its date-format setting. An empty string does not equal the blank pattern, so
        ' CDate("") throws before the Try.
        If DateDayCount = "   /   /" Then
            oSqlCommand.Parameters.AddWithValue("@DateValidPeriod", DBNull.Value)
        Else
            oSqlCommand.Parameters.AddWithValue("@DateValidPeriod", CDate(DateDayCount).ToString("MM/dd/yyyy"))
        End If

        ' SupplierNo is bound with an explicit Int type so that a NULL still has a known type.
        ' Nothing becomes DBNull, and any other value must convert to Int when the command runs,
        ' or the Catch returns 1.
        oSqlCommand.Parameters.Add("@SupplierNo", SqlDbType.Int)
        If Not SupplierNo Is Nothing Then
            oSqlCommand.Parameters("@SupplierNo").Value = SupplierNo
        Else
            oSqlCommand.Parameters("@SupplierNo").Value = DBNull.Value
        End If

        Dim Result As Integer

        oSqlCommand.Parameters.AddWithValue("ReturnValue", Result)
        oSqlCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            ' Close has no effect on a connection that was never opened, so Open starts from a
            ' closed state. Errors from ExecuteNonQuery land in the Catch.
            oSqlConnection.Close()
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
            Result = 0
            TransferProduct = Result
        Catch ex As Exception
            Result = 1
            TransferProduct = Result
        Finally
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Copies every product of one branch and company from a branch database, skipping any whose
    ''' P_Barcode, CompID and BranchID combination is already in the Products table of the database
    ''' named DBNameServer. The source is the four-part name
    ''' [BranchIP].[BranchDBNm].[dbo].[Products], whose first part names a linked server. The whole
    ''' batch runs through ConStr in one transaction and returns 1 on commit and 0 after rollback.
    ''' </summary>
    Public Shared Function TransferProduct(ByVal BranchID As Integer, ByVal CompID As Integer, ByVal DBNameServer As String,
                                     ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.CommandType = CommandType.Text
        ' Each name is wrapped in brackets with every ] inside it doubled, so a name containing ]
        ' stays one identifier. The batch selects the new rows into a real table, TbProducts,
        ' inserts them with select *, and then drops TbProducts. That insert relies on both
        ' Products tables having the same columns in the same order. If TbProducts already exists,
        ' SELECT INTO fails and the transaction rolls back. Source rows are compared only with the
        ' target, not with each other.
        oSqlCommand.CommandText = "select * into TbProducts  " &
                                    " from [" & Replace(BranchIP, "]", "]]") & "].[" & Replace(BranchDBNm, "]", "]]") & "].[dbo].[Products] AS SOR  " &
                                  " where Not exists ( select * from [" & Replace(DBNameServer, "]", "]]") & "].[dbo].[Products] AS TARG  " &
                                  " where SOR.P_Barcode=TARG.P_Barcode And SOR.CompID=TARG.CompID And SOR.BranchID=TARG.BranchID)  " &
                                  "and SOR.BranchID=@BranchID and SOR.CompID=@CompID  " &
                                  " insert into [" & Replace(DBNameServer, "]", "]]") & "].[dbo].[Products]   " &
                                  " select * from TbProducts  " &
                                  " drop table TbProducts "
        ' Only the branch and company values are parameters, because SQL does not accept
        ' parameters as object names.
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)


        Dim Tra As SqlTransaction
        Dim booResult As Integer = 0
        Try
            oSqlConnection.Open()
            Tra = oSqlConnection.BeginTransaction
            oSqlCommand.Transaction = Tra
            oSqlCommand.ExecuteNonQuery()
            booResult = 1
            Tra.Commit()
            TransferProduct = booResult
        Catch ex As Exception
            booResult = 0
            If Tra IsNot Nothing Then Tra.Rollback()
            TransferProduct = booResult
        Finally
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            If Tra IsNot Nothing Then Tra.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Inserts one row into Points_Informations through ConStr without a transaction. With no As
    ''' clause, the function returns an Object: 1 after the insert and 0 when it throws.
    ''' </summary>
    Public Shared Function TransferPoints(ByVal Point_ID As String, ByVal Point_AName As String, ByVal Point_EName As String, ByVal BranchNo As Integer,
                                ByVal ComputerName As String,
                                ByVal InstanceName As String,
                                ByVal DataBaseName As String,
                                ByVal Password As String,
                                ByVal AnyDesk_Address As String, ByVal TeamViewer_Address As String, ByVal Other_Address As String, CompID As Integer)
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.CommandType = CommandType.Text
        oSqlCommand.CommandText = " INSERT INTO Points_Informations (Point_ID, Point_AName, Point_EName, BranchNo, " &
            " ComputerName, InstanceName,DataBaseName,Password,AnyDesk_Address,TeamViewer_Address,Other_Address,CompID) " &
           "  VALUES (@Point_ID, @Point_AName, @Point_EName , @BranchNo,  " &
           " @ComputerName, @InstanceName,@DataBaseName,@Password,@AnyDesk_Address,@TeamViewer_Address,@Other_Address,@CompID)"
        oSqlCommand.Parameters.AddWithValue("@Point_ID", Point_ID)
        oSqlCommand.Parameters.AddWithValue("@Point_AName", Point_AName)
        oSqlCommand.Parameters.AddWithValue("@Point_EName", Point_EName)
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Parameters.AddWithValue("@ComputerName", ComputerName)
        oSqlCommand.Parameters.AddWithValue("@InstanceName", InstanceName)
        oSqlCommand.Parameters.AddWithValue("@DataBaseName", DataBaseName)
        oSqlCommand.Parameters.AddWithValue("@Password", Password)
        oSqlCommand.Parameters.AddWithValue("@AnyDesk_Address", AnyDesk_Address)
        oSqlCommand.Parameters.AddWithValue("@TeamViewer_Address", TeamViewer_Address)
        oSqlCommand.Parameters.AddWithValue("@Other_Address", Other_Address)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)

        Try
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            TransferPoints = 0
            ' The error is logged only when LogFile.txt already exists in the current directory. A
            ' StreamWriter opened this way overwrites the file, so it keeps only the latest
            ' message, followed by the local time.
            If System.IO.File.Exists(System.IO.Directory.GetCurrentDirectory & "\LogFile.txt") Then
                Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(System.IO.Directory.GetCurrentDirectory & "\LogFile.txt")
                sw.Write(ex.Message & "    This error created on " & Date.Now & "  ")
                sw.Close()
            End If
        Finally
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
        End Try


    End Function
End Class
