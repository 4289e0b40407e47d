' Shared data-access helpers for a point-of-sale database, each opening its own SqlConnection on
' ConStr, running one SQL statement or stored procedure and closing again, so no state is shared
' between calls beyond ConStr and the point number from GetPos. They store QR bytes on sale and
' return records, read invoice lines back with tax-adjusted prices, log and search cash-drawer
' openings, keep a per-line selection flag, and detect, delete or re-sequence duplicate invoice
' numbers through SP_ReSequenceInvoice. Most failures are caught and turned into a default result
' (False, 0, -1, Nothing or an empty table) rather than thrown. Methods that open the connection
' before their Try block let connection errors reach the caller.
Imports System.Data.SqlClient

Partial Public Class InvoiceDataAcces

    ''' <summary> function Update in after Transfer invoice to tax system
    '''  QRCodeImage </summary>
    Public Shared Function Update_QRAfterTransferInvoiceNewToTax(ByVal qrBytes, ByVal InvoiceNo) As Boolean

        ' Returns True once ExecuteNonQuery finishes without an exception, even if no row had that
        ' Invoice_No. On failure it shows a message box and returns False. The parameters are
        ' untyped, so AddWithValue picks the SQL type from the runtime value; a Byte() is sent as
        ' varbinary.
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim strSql As String = ""
        Dim i As Boolean = False

        Try

            cmd.Connection = con
            con.Open()
            ' The placeholder @InoiceNo must be spelled exactly as in the AddWithValue call below,
            ' or the query fails with an undeclared variable.
            strSql = "Update MasterInvoice Set qr_code =@qr_code WHERE Invoice_No = @InoiceNo"

            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@qr_code", qrBytes)
            cmd.Parameters.AddWithValue("@InoiceNo", InvoiceNo)
            cmd.ExecuteNonQuery()
            i = True

        Catch ex As Exception
            MsgBox(" Get Last Invoice No " & ex.Message)
        Finally
            con.Close()
            cmd.Dispose()
        End Try
        Return i
    End Function

    ''' <summary> function Update in after Transfer invoice to tax system
    '''  QRCodeImage </summary>
    Public Shared Function Update_QRAfterTransferInvoiceReturnToTax(ByVal qrBytes, ByVal InvoiceNo) As Boolean

        ' Same flow as the sales version, but it matches returns by ReferanceInvoiceNo. Every
        ' return row that points at the same sale invoice therefore gets the same QR bytes.
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim strSql As String = ""
        Dim i As Boolean = False

        Try

            cmd.Connection = con
            con.Open()
            ' The placeholder @InoiceNo must match the name passed to AddWithValue below.
            strSql = "Update MasterReturnsProduct Set qr_code =@qr_code WHERE ReferanceInvoiceNo = @InoiceNo"

            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@qr_code", qrBytes)
            cmd.Parameters.AddWithValue("@InoiceNo", InvoiceNo)
            cmd.ExecuteNonQuery()
            i = True

        Catch ex As Exception
            MsgBox(" Get Last Invoice No " & ex.Message)
        Finally
            con.Close()
            cmd.Dispose()
        End Try
        Return i
    End Function
    ''' <summary>
    ''' Builds one of three SELECTs, all joining master, line and customer rows on invoice, point,
    ''' company and branch. Without tax, or with SalePriceType 1, Sell_Price is shown tax-inclusive;
    ''' any other price type shows the raw Sell_Price, while TotalPrice is tax-inclusive in all
    ''' three. Example: Sell_Price 100, Tax_Per 0.15, Qty 2 gives Sell_Price 115 and TotalPrice 230,
    ''' or 100 and 230 in the last branch. Discount_Per is returned but not applied. On error the
    ''' empty table is returned.
    ''' </summary>
    Public Shared Function GetInvoiceInformation(ByVal InvoiceNo As Integer, ByVal SalePriceType As Integer,
                                                 ByVal WithTax As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Try

            cmd = New SqlCommand
            da = New SqlDataAdapter
            cmd.Connection = con

            If WithTax = False Then
                ' IsSelect reads the flag written by UpdateIsSelectSlaveInv. A negative or NULL
                ' Cust_CarNumber gives 0, and any positive value casts to BIT 1.
                cmd.CommandText = " SELECT MasterInvoice.Invoice_No,point_No, MasterInvoice.Sell_Date, MasterInvoice.Sell_Time," &
                    vbCrLf & "MasterInvoice.Customer_No, Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode, " &
                    vbCrLf & "SlaveInv.Sell_Price * (1 + SlaveInv.Tax_Per) AS Sell_Price , SlaveInv.Qty, " &
                    vbCrLf & "SlaveInv.Sell_Price  * (1 + SlaveInv.Tax_Per) * SlaveInv.Qty AS TotalPrice, SlaveInv.Discount_Per, " &
                    vbCrLf & "SlaveInv.Tax_Per, SlaveInv.Ptoducts_Desc ," &
                    vbCrLf & "CASE WHEN   SlaveInv.Cust_CarNumber  < 0  THEN 0 ELSE ISNULL( CAST(SlaveInv.Cust_CarNumber AS BIT),0 )  END AS IsSelect ," &
                    vbCrLf & "SlaveInv.IndexRow , SlaveInv.OfferPrice ,   SlaveInv.OfferQty  " &
                     vbCrLf & "FROM MasterInvoice " &
                    vbCrLf & "INNER JOIN SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND  MasterInvoice.Invoice_No = SlaveInv.Inv_No " &
                    vbCrLf & "AND MasterInvoice.point_No = SlaveInv.POSNo AND MasterInvoice.point_No = SlaveInv.POSNo " &
                    vbCrLf & "AND MasterInvoice.Company_No = SlaveInv.CompID AND MasterInvoice.Branch_No = SlaveInv.BranchNo " &
                    vbCrLf & "INNER JOIN  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID and MasterInvoice.Company_No = Customers.CompID " &
                    vbCrLf & "WHERE MasterInvoice.Invoice_No = @Invoice_No AND MasterInvoice.point_No = @point_No" &
                    vbCrLf & "and MasterInvoice.Company_No = @CompID and MasterInvoice.Branch_No =@BranchID "

            Else
                If SalePriceType = 1 Then
                    cmd.CommandText = " SELECT MasterInvoice.Invoice_No,point_No, MasterInvoice.Sell_Date, MasterInvoice.Sell_Time, MasterInvoice.Customer_No," &
                        vbCrLf & "Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode," &
                        vbCrLf & "SlaveInv.Sell_Price * (1 + SlaveInv.Tax_Per) AS Sell_Price , SlaveInv.Qty, " &
                        vbCrLf & "SlaveInv.Sell_Price  * (1 + SlaveInv.Tax_Per) * SlaveInv.Qty  AS TotalPrice, SlaveInv.Discount_Per, SlaveInv.Tax_Per," &
                        vbCrLf & "SlaveInv.Ptoducts_Desc , CASE WHEN   SlaveInv.Cust_CarNumber  < 0  THEN 0 ELSE ISNULL( CAST(SlaveInv.Cust_CarNumber AS BIT),0 )  END AS IsSelect ," &
                        vbCrLf & "SlaveInv.IndexRow , SlaveInv.OfferPrice , SlaveInv.OfferQty  " &
                        vbCrLf & "FROM MasterInvoice " &
                        vbCrLf & "INNER JOIN SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND " &
                        vbCrLf & "MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo " &
                        vbCrLf & "AND MasterInvoice.point_No = SlaveInv.POSNo " &
                        vbCrLf & "AND MasterInvoice.Company_No = SlaveInv.CompID AND MasterInvoice.Branch_No = SlaveInv.BranchNo" &
                        vbCrLf & "INNER JOIN Customers ON MasterInvoice.Customer_No = Customers.Cust_ID and MasterInvoice.Company_No = Customers.CompID  " &
                        vbCrLf & "WHERE MasterInvoice.Invoice_No = @Invoice_No AND MasterInvoice.point_No = @point_No " &
                        vbCrLf & "and MasterInvoice.Company_No = @CompID and MasterInvoice.Branch_No =@BranchID "
                Else
                    cmd.CommandText = " SELECT MasterInvoice.Invoice_No,point_No, MasterInvoice.Sell_Date, MasterInvoice.Sell_Time, MasterInvoice.Customer_No, " &
                        vbCrLf & "Customers.Cust_Name, MasterInvoice.Paid_Value, SlaveInv.Item_Barcode," &
                        vbCrLf & "SlaveInv.Sell_Price , SlaveInv.Qty, SlaveInv.Sell_Price  * (1 + SlaveInv.Tax_Per) * SlaveInv.Qty  AS TotalPrice, " &
                        vbCrLf & "SlaveInv.Discount_Per, SlaveInv.Tax_Per, SlaveInv.Ptoducts_Desc, CASE WHEN SlaveInv.Cust_CarNumber < 0  THEN 0 ELSE ISNULL( CAST(SlaveInv.Cust_CarNumber AS BIT),0 )  END AS IsSelect ,SlaveInv.IndexRow , " &
                        vbCrLf & "SlaveInv.OfferPrice ,   SlaveInv.OfferQty  " &
                        vbCrLf & "FROM MasterInvoice " &
                        vbCrLf & "INNER JOIN SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No AND  " &
                        vbCrLf & "MasterInvoice.Invoice_No = SlaveInv.Inv_No AND MasterInvoice.point_No = SlaveInv.POSNo " &
                        vbCrLf & "AND MasterInvoice.point_No = SlaveInv.POSNo " &
                        vbCrLf & "AND MasterInvoice.Company_No = SlaveInv.CompID AND MasterInvoice.Branch_No = SlaveInv.BranchNo" &
                        vbCrLf & "INNER JOIN  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID  and MasterInvoice.Company_No = Customers.CompID " &
                        vbCrLf & "WHERE MasterInvoice.Invoice_No = @Invoice_No AND MasterInvoice.point_No = @point_No" &
                        vbCrLf & "and MasterInvoice.Company_No = @CompID and MasterInvoice.Branch_No =@BranchID "
                End If

            End If

            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@Invoice_No", InvoiceNo)
            ' The point number is not passed in by the caller; it comes from GetPos for the given
            ' company and branch.
            cmd.Parameters.AddWithValue("@point_No", GetPos(CompID, BranchID))
            da.SelectCommand = cmd

            ' SqlDataAdapter.Fill opens a closed connection and closes it again afterwards, so no
            ' explicit Open is needed before the Fill.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If

            da.Fill(dt)

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return dt

    End Function

    ''' <summary>
    ''' Inserts one row per drawer opening, stamped with the server's SYSDATETIME rather than the
    ''' client clock. Returns 1 on success and the Integer default 0 if the insert throws. Open is
    ''' outside the Try, so a connection failure reaches the caller.
    ''' </summary>
    Public Shared Function CashDrawe_Action(ByVal UserID) As Integer

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.CommandText = "INSERT INTO CashDrawe_Action (User_ID, Action_Time)VALUES  (@User_ID, SYSDATETIME())"
        cmd.Parameters.AddWithValue("@User_ID", UserID)
        cmd.Connection = con
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.Open()
        Try
            cmd.ExecuteNonQuery()
            CashDrawe_Action = 1
        Catch ex As Exception
        Finally
            con.Close()
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Lists drawer openings between two date-time bounds, optionally for one user, numbered by NUM
    ''' in ID order. Dates and times arrive untyped and are joined as text and parsed by
    ''' Convert.ToDateTime with the current culture. The parsing is outside the Try, so unparsable
    ''' input throws to the caller.
    ''' </summary>
    Public Shared Function CashDrawe_ActionSearch(ByVal StartDate, ByVal EndDate, ByVal StartTime, ByVal EndTime, ByVal UserID) As DataTable

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter

        Dim st As String = ""

        st = "SELECT CashDrawe_Action.ID,ROW_NUMBER()  OVER (ORDER BY CashDrawe_Action.ID) AS NUM, CashDrawe_Action.Action_Time, Users.User_Login_Name" &
          " FROM    CashDrawe_Action INNER JOIN " &
          "   Users ON CashDrawe_Action.User_ID = Users.Users_ID" &
          " WHERE   (Action_Time >= @Start_Sell_Time) AND (Action_Time <= @End_Sell_Time)"

        ' A time that is only ":" after trimming counts as not entered. The range then widens to
        ' the whole day: the start becomes StartDate 00:00 and the end becomes EndDate 23:59:59.
        If StartTime.ToString().Trim() <> ":" Then
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString().Trim() <> ":" Then
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' -1 means all users, so the user filter and its parameter are only added for any other
        ' value.
        If UserID <> -1 Then
            st += " AND (User_ID=@UserID) "
            cmd.Parameters.AddWithValue("@UserID", UserID)
        End If

        cmd.Connection = con
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        ' The connection opens outside the Try, so a connection error reaches the caller. An error
        ' during Fill makes the function return an empty table.
        con.Open()
        Dim dt As New DataTable
        cmd.CommandText = st + " ORDER BY  ID ASC"
        cmd.CommandTimeout = 60
        Try
            da.SelectCommand = cmd
            da.Fill(dt)
            ' The Finally block still runs after the Return value is captured, but the caller
            ' receives the same table object that Fill filled.
            Return dt
        Catch ex As Exception
            Return New DataTable
        Finally
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Stores the selection flag in SlaveInv.Cust_CarNumber, which GetInvoiceInformation reads back
    ''' as IsSelect. The WHERE matches only Inv_No and IndexRow, so every line with that invoice
    ''' number and row index is updated, whatever its point, company or branch. Errors are
    ''' discarded.
    ''' </summary>
    Public Shared Sub UpdateIsSelectSlaveInv(ByVal Invoice_No As Integer, ByVal IsSelect As Integer, ByVal RowIndex As Integer)

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "UPDATE slaveinv SET Cust_CarNumber =  @IsSelect WHERE Inv_No = @Invoice_No AND  IndexRow = @RowIndex  "

        cmd.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        cmd.Parameters.AddWithValue("@IsSelect", IsSelect)
        cmd.Parameters.AddWithValue("@RowIndex", RowIndex)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Runs the CheckDuplicateInvoice mode of SP_ReSequenceInvoice twice: once through Fill to
    ''' count rows and once through ExecuteScalar for the first column of the first row. If that
    ''' value is DBNull the result is 0; otherwise it is the filled row count. With no rows,
    ''' ExecuteScalar returns Nothing and the count is 0 anyway. Errors give 0.
    ''' </summary>
    Public Shared Function CheckReSequenceInvoices() As Integer

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_ReSequenceInvoice"
        cmd.Parameters.AddWithValue("@Type", "CheckDuplicateInvoice")
        Try
            ' The connection is opened explicitly so it is still open after Fill. Fill leaves a
            ' connection open if it found it open, and ExecuteScalar needs an open connection.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            da.SelectCommand = cmd
            da.Fill(dt)
            If IsDBNull(cmd.ExecuteScalar) = True Then
                CheckReSequenceInvoices = 0
            Else
                CheckReSequenceInvoices = dt.Rows.Count
            End If
        Catch ex As Exception
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Runs the ReSequenceInvoices mode of SP_ReSequenceInvoice and ignores any result. The
    ''' function has no declared type and never assigns a value, so callers get Nothing. Errors are
    ''' discarded.
    ''' </summary>
    Public Shared Function ReSequenceInvoices()

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        ' CommandTimeout is in seconds. This value is vastly above the 30-second default, so a
        ' long re-sequencing run is not cut off by the client.
        cmd.CommandTimeout = 300000000
        cmd.CommandText = "SP_ReSequenceInvoice"
        cmd.Parameters.AddWithValue("@Type", "ReSequenceInvoices")
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' Returns the SettingsProgram row with ID 140 as a table, or an empty table if the query
    ''' fails. Fill opens and closes the connection itself.
    ''' </summary>
    Public Shared Function GetPointValue() As DataTable

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As New DataTable

        Try
            cmd = New SqlCommand
            da = New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandText = "SELECT PointNumber, ID, Description, Status, Password FROM SettingsProgram WHERE     (ID = 140)"

            da.SelectCommand = cmd

            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            da.Fill(dt)

        Catch ex As Exception

        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return dt

    End Function

    ''' <summary>
    ''' Returns payment_type_No for the first row Fill gets for this invoice number; point, company
    ''' and branch are not filtered. No matching row, a NULL value or any query error leaves the
    ''' result at -1, because the Rows(0) access or the Integer conversion throws inside the Try.
    ''' </summary>
    Public Shared Function GetPayType(ByVal InvNo) As Integer

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim PayType As Integer = -1
        Try
            cmd = New SqlCommand
            da = New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandText = "SELECT payment_type_No FROM MasterInvoice WHERE (Invoice_No = @InvNo)"
            cmd.Parameters.AddWithValue("@InvNo", InvNo)
            da.SelectCommand = cmd

            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            da.Fill(dt)
            PayType = dt.Rows(0)("payment_type_No")
        Catch ex As Exception
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return PayType

    End Function

    ''' <summary>
    ''' Looks up PriceDecAr for a price type, running the scalar query twice: once to test for
    ''' DBNull and once to read the value. A NULL column gives "". With no matching row,
    ''' ExecuteScalar returns Nothing, which is not DBNull, so the result is Nothing. Errors also
    ''' leave "".
    ''' </summary>
    Public Shared Function GetPriceType(ByVal TypePrice As Integer) As String

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim DiscPrice As String = ""
        cmd.CommandText = "Select PriceDecAr from PriceType where  Price_ID =@TypePrice"
        cmd.Parameters.AddWithValue("@TypePrice", TypePrice)
        cmd.Connection = con
        Try
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            If IsDBNull(cmd.ExecuteScalar) Then
                DiscPrice = ""
            Else
                DiscPrice = cmd.ExecuteScalar()
            End If
        Catch ex As Exception
        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return DiscPrice

    End Function


    ''' <summary>
    ''' Returns the full rows of the same CheckDuplicateInvoice procedure mode that
    ''' CheckReSequenceInvoices only counts. The result is an empty table on error.
    ''' </summary>
    Public Shared Function GetDuplicateInvoices() As DataTable

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As New DataTable

        Try
            cmd = New SqlCommand
            da = New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_ReSequenceInvoice"
            cmd.Parameters.AddWithValue("@Type", "CheckDuplicateInvoice")
            da.SelectCommand = cmd

            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            da.Fill(dt)

        Catch ex As Exception

        Finally
            con.Close()
        End Try
        cmd.Dispose()
        Return dt

    End Function

    Public Shared Function DeleteDuplicateInvoice(ByVal InvNo As Integer) As Integer

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Try
            Dim i As Integer = 0

            ' If InvNo appears more than once in masterinvoice on more than one point, this deletes
            ' each of its rows whose point_No equals the highest point_No among its copies.
            ' For example, invoice 500 on points 1 and 2 loses its point 2 row, copies on points
            ' 1, 2 and 2 lose both point 2 rows, and copies all on one point are kept. SELECT INTO
            ' fails if #tb1 or #tbl3 already exist in the session, so the two drops at the end must stay.
            cmd.CommandText = "Select  invoice_no, ISNULL(COUNT(invoice_no) ,0)'CountNo' into #tb1  From masterinvoice  WHERE invoice_no = @InvNo  Group By invoice_no " &
                                " HAVING COUNT(invoice_no) > 1  Select  masterinvoice.invoice_no, max(point_No)As point_No into #tbl3  " &
                                " From masterinvoice  " &
                                " inner Join #tb1 on masterinvoice.Invoice_No=#tb1.invoice_no " &
                                " GROUP BY masterinvoice.invoice_no  HAVING MIN(masterinvoice.point_No) < MAX(masterinvoice.point_No)  delete w from   masterinvoice w  " &
                                " inner Join #tbl3  " &
                                " On w.invoice_no=#tbl3.invoice_no And  " &
                                " w.point_No = #tbl3.point_No " &
                                " drop table #tbl3 " &
                                " drop table #tb1" & vbTab & " "
            ' @InvNo is used only by the first SELECT; the later statements reach the invoice only
            ' through #tb1. If #tb1 is empty, #tbl3 is empty and nothing is deleted.
            cmd.Parameters.AddWithValue("@InvNo", InvNo)

            cmd.Connection = con
            ' The batch runs without a transaction and any error is discarded. If it stops
            ' partway, the temp tables are only removed when this connection closes.
            con.Open()
            cmd.ExecuteNonQuery()
            i = 1

        Catch ex As Exception

        Finally
            con.Close()
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Executes SP_FixError with no parameters. Open is outside the Try, so a connection failure
    ''' reaches the caller, while errors raised by the procedure are discarded.
    ''' </summary>
    Public Shared Function FixError() As Integer

        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim i As Integer = 0

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_FixError"

        cmd.Connection = con
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.Open()
        Try
            cmd.ExecuteNonQuery()
            i = 1
        Catch ex As Exception

        Finally
            con.Close()
            cmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Sets payment_type_No to 3 and Customer_No to 10000001 only for the invoice whose Customer_No
    ''' is 1. An invoice with any other customer is left unchanged, and the result is still 1 as
    ''' long as no exception occurs.
    ''' </summary>
    Public Shared Function ChangeInvoiceToVisa(ByVal InvNo As Integer) As Integer
        Dim ComChangeVisa As New SqlCommand
        Dim ConChangeVisa As New SqlConnection(ConStr)
        ComChangeVisa.CommandText = "Update MasterInvoice  SET payment_type_No =3 , Customer_No=10000001 where Invoice_No=@InvNo and Customer_No=1"
        ComChangeVisa.Connection = ConChangeVisa
        ComChangeVisa.Parameters.AddWithValue("@InvNo", InvNo)
        Dim Ti As SqlTransaction
        Dim i As Integer = 0
        ConChangeVisa.Open()
        Ti = ConChangeVisa.BeginTransaction
        ComChangeVisa.Transaction = Ti
        ' A failed UPDATE is ignored here and the transaction is still committed, but i stays 0
        ' because the assignment after ExecuteNonQuery is skipped.
        Try
            ComChangeVisa.ExecuteNonQuery()
            i = 1
        Catch ex As Exception

        End Try
        Try
            ' Returns 1 only when both the UPDATE and the Commit succeed. A Commit failure resets
            ' the result to 0 and rolls back. Open and BeginTransaction are outside any Try, so
            ' their failures throw to the caller.
            Ti.Commit()
        Catch ex As Exception
            i = 0
            Ti.Rollback()
        Finally
            ComChangeVisa.Dispose()
            If ConChangeVisa.State <> ConnectionState.Closed Then
                ConChangeVisa.Close()
            End If
            ConChangeVisa.Dispose()
            Ti.Dispose()
        End Try
        Return i
    End Function

    ''' <summary>
    ''' Writes one fixed-format error block to LogFile.Log in the process's current directory, which
    ''' depends on how the program was started. The "Page Name" line holds the stack trace, and
    ''' Date.Now is formatted with the current culture.
    ''' </summary>
    Public Shared Sub WriteErrorMsg(ByVal Msg As String, ByVal ExStackTrace As String, ByVal FunctionName As String)
        Dim FilePath As String = System.IO.Directory.GetCurrentDirectory & "\LogFile.Log"
        ' An existing log is deleted before writing, so the file only ever holds the latest block.
        ' The append flag has no effect in that branch, and both branches write the same lines.
        If System.IO.File.Exists(FilePath) Then
            System.IO.File.Delete(FilePath)
            Dim ObjWriter As New System.IO.StreamWriter(FilePath, True)
            ObjWriter.WriteLine("-------------------------------------------------------")
            ObjWriter.WriteLine("Function Name :" & FunctionName)
            ObjWriter.WriteLine("Date and Time :" & Date.Now)
            ObjWriter.WriteLine("Error Message :" & Msg)
            ObjWriter.WriteLine("Page Name     :" & ExStackTrace)
            ObjWriter.WriteLine("-------------------------------------------------------")
            ObjWriter.WriteLine("")
            ObjWriter.WriteLine("")
            ObjWriter.WriteLine("-------------------------------------------------------")
            ObjWriter.WriteLine("")
            ObjWriter.Close()
        Else
            Dim ObjWriter As New System.IO.StreamWriter(FilePath, True)
            ObjWriter.WriteLine("-------------------------------------------------------")
            ObjWriter.WriteLine("Function Name :" & FunctionName)
            ObjWriter.WriteLine("Date and Time :" & Date.Now)
            ObjWriter.WriteLine("Error Message :" & Msg)
            ObjWriter.WriteLine("Page Name     :" & ExStackTrace)
            ObjWriter.WriteLine("-------------------------------------------------------")
            ObjWriter.WriteLine("")
            ObjWriter.WriteLine("")
            ObjWriter.WriteLine("-------------------------------------------------------")
            ObjWriter.WriteLine("")
            ObjWriter.Close()
        End If
    End Sub

End Class
