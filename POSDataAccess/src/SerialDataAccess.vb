' Shared functions that read and write serial-number rows in the SQL Server tables Serial,
' SerialMove and SerialInv, using the connection string ConStr imported from SharedModule. Each
' call builds its own connection, command and, for reads, adapter, so no state is shared between
' calls and they can run in any order. Write functions return 0 when the statement runs and 1 when
' any exception is thrown, and they drop the message. Read functions fill a DataSet through
' SqlDataAdapter.Fill, which opens and closes the connection itself. A SerialMove row's kind
' (purchase, sale or either return) is shown by which of its document-number columns is nonzero.
Imports POSDataAccess.SharedModule

Imports System.Data.SqlClient


Public Class SerialDataAccess
    ''' <summary>
    ''' Counts the SerialMove rows for one product and serial, giving one table with one row whose
    ''' column CountSerial is 0 when the pair has never moved. The parameters are untyped Objects,
    ''' so AddWithValue picks the SQL type from the runtime value: Integer 5 goes as int and "5" as
    ''' nvarchar. The Catch is empty, so on failure control falls off the end and the function
    ''' returns Nothing, and callers must check for that before reading Tables(0).
    ''' </summary>
    Public Shared Function CheckSerialExist(ByVal ProdectID, ByVal Serial) As DataSet
        Try
            Dim cn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter
            cmd.Connection = cn
            cmd.CommandText = "SELECT COUNT (SerialNumberID) AS CountSerial FROM Serialmove WHERE prodact = @ProdectID and SerialNumberID = @SerialNumberID"
            cmd.Parameters.AddWithValue("@ProdectID", ProdectID)
            cmd.Parameters.AddWithValue("@SerialNumberID", Serial)
            da.SelectCommand = cmd
            ' Fill opens the still-closed connection and closes it again afterwards, so no
            ' explicit Open or Close is needed here.
            da.Fill(ds)
            Return ds
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Inserts a product and serial pair into Serial by position, so the table's first two columns
    ''' must be in that order. A duplicate-key or other SQL error shows up only as the return value
    ''' 1.
    ''' </summary>
    Public Shared Function AddSerial(ByVal ProdectID, ByVal Serial) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "Insert Into Serial values (@ProdectID,@SerialNumberID) "
        cmd.Parameters.AddWithValue("@ProdectID", ProdectID)
        cmd.Parameters.AddWithValue("@SerialNumberID", Serial)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            ' When Open itself throws, the state stays Closed and this check skips Close, so the
            ' Finally never raises a second exception.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Runs the select through ExecuteNonQuery, so the caller gets only 0 or 1 and no rows. This
    ''' overload takes an Object and returns Integer. A String argument binds to the exact-match
    ''' overload at 171 instead.
    ''' </summary>
    Public Shared Function SelectSerial(ByVal Prodact) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "select * from  SerialMove where  Prodact=@Prodact "
        cmd.Parameters.AddWithValue("@Prodact", Prodact)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function

   
    ''' <summary>
    ''' Uses the same open, execute and close pattern as AddSerial: 0 when the statement runs, 1 on
    ''' any exception.
    ''' </summary>
    Public Shared Function updateSerial(ByVal ProdectID, ByVal Serial) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "Update  Serial values Set ProdectID = @ProdectID,SerialNumberID = @SerialNumberID "
        cmd.Parameters.AddWithValue("@ProdectID", ProdectID)
        cmd.Parameters.AddWithValue("@SerialNumberID", Serial)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Removes rows that match both product and serial. The affected-row count is ignored, so
    ''' deleting a pair that does not exist still returns 0.
    ''' </summary>
    Public Shared Function DeleteSerial(ByVal ProdectID, ByVal Serial) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "Delete From Serial where ProdectID = @ProdectID and SerialNumberID = @SerialNumberID "
        cmd.Parameters.AddWithValue("@ProdectID", ProdectID)
        cmd.Parameters.AddWithValue("@SerialNumberID", Serial)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Positional insert: the VALUES list is serial, Inv_No, Vou_No, Rinv_no, Prodact, RVou_No,
    ''' which differs from the order of this method's arguments, and the table's columns must follow
    ''' the VALUES order. Parameters bind by name, so the order of the AddWithValue calls does not
    ''' matter. Callers set the number of the document that moved the serial and leave the others
    ''' zero, which the reports at 328 and 353 rely on.
    ''' </summary>
    Public Shared Function AddSerialMove(ByVal SerialNumberID As String, ByVal Inv_No As String, ByVal Vou_No As String, ByVal Rinv_no As String, ByVal RVou_No As String, ByVal Prodact As String) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "INSERT INTO SerialMove values ( @SerialNumberID,  @Inv_No,  @Vou_No,  @Rinv_no , @Prodact,@RVou_No)"
        cmd.Parameters.AddWithValue("@SerialNumberID", SerialNumberID)
        cmd.Parameters.AddWithValue("@Inv_No", Inv_No)
        cmd.Parameters.AddWithValue("@Vou_No", Vou_No)
        cmd.Parameters.AddWithValue("@Rinv_no", Rinv_no)
        cmd.Parameters.AddWithValue("@Prodact", Prodact)
        cmd.Parameters.AddWithValue("@RVou_No", RVou_No)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' The parameters are added in a different order from their use in the SQL text. That is
    ''' harmless because SqlClient matches them by name.
    ''' </summary>
    Public Shared Function updateSerialMove(ByVal SerialNumberID, ByVal Inv_No, ByVal Inv_Date, ByVal Vou_No, ByVal Vou_Date, ByVal Rinv_no, ByVal Rinv_Date) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "Update  SerialMove values Set SerialNumberID = @SerialNumberID ,  Inv_No = @Inv_No , Inv_Date = @Inv_Date  ,  Vou_No = @Vou_No  ,  " &
            "Vou_Date = @Vou_Date  ,  Rinv_no = @Rinv_no ,  Rinv_Date = @Rinv_Date "
        cmd.Parameters.AddWithValue("@Inv_No", Inv_No)
        cmd.Parameters.AddWithValue("@SerialNumberID", SerialNumberID)
        cmd.Parameters.AddWithValue("@Inv_Date", Inv_Date)
        cmd.Parameters.AddWithValue("@Vou_No", Vou_No)
        cmd.Parameters.AddWithValue("@Vou_Date", Vou_Date)
        cmd.Parameters.AddWithValue("@Rinv_no", Rinv_no)
        cmd.Parameters.AddWithValue("@Rinv_Date", Rinv_Date)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Deletes every movement row tied to one purchase voucher, across all products and serials. It
    ''' returns 0 even when no row matched.
    ''' </summary>
    Public Shared Function DeleteSerialMove(ByVal Vou_No) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "Delete From SerialMove where  Vou_No = @Vou_No "
        cmd.Parameters.AddWithValue("@Vou_No", Vou_No)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' String overload that returns the result set of the stored procedure SP_SelectSerialMove for
    ''' one product. Like CheckSerialExist, it returns Nothing when an exception is swallowed.
    ''' </summary>
    Public Shared Function SelectSerial(ByVal Prodact As String) As DataSet
        Try
            Dim cn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter
            cmd.Connection = cn
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SelectSerialMove"
            cmd.Parameters.AddWithValue("@Prodact", Prodact)
            da.SelectCommand = cmd
            da.Fill(ds)
            Return ds
        Catch ex As Exception

        End Try

    End Function

    Public Shared Function AddSerialInvoice(ByVal SerialNo As String, ByVal InvoiceNo As String, ByVal Prodact As String) As Integer
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "INSERT INTO SerialInv values ( @SerialNo,  @InvoiceNo,  @BarcodNo)"
        cmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        cmd.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
        cmd.Parameters.AddWithValue("@BarcodNo", Prodact)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' A Nothing product returns Nothing at once without touching the database. Otherwise it lists
    ''' the product's serials that have a nonzero Vou_No, which are purchase movements. Fill runs
    ''' before the Try, so a query error there reaches the caller. The Open and ExecuteNonQuery
    ''' inside the Try run the query again and discard the result, and the returned rows are those
    ''' from Fill.
    ''' </summary>
    Public Shared Function SelectSerialFromValdiate(ByVal Prodact As String) As DataSet
        If Prodact Is Nothing Then
            Return Nothing
        Else
            Dim cn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter
            cmd.Connection = cn
            cmd.CommandText = "Select SerialNumberID            FROM(SerialMove)            WHERE(Vou_No <> 0 And Prodact = @Prodact)"
            cmd.Parameters.AddWithValue("@Prodact", Prodact)
            da.SelectCommand = cmd
            da.Fill(ds)
            Try
                cn.Open()
                cmd.ExecuteNonQuery()
                Return ds
            Catch ex As Exception
            Finally
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try
        End If
      
    End Function
    ''' <summary>
    ''' Lists the serials of one product recorded against a given sales invoice number. InvoiceNo is
    ''' typed Integer, so it is sent as int.
    ''' </summary>
    Public Shared Function SelectSalesSerial(ByVal Prodact As String, ByVal InvoiceNo As Integer) As DataSet
        If Prodact Is Nothing Then
            Return Nothing
        Else
            Dim cn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter
            cmd.Connection = cn
            cmd.CommandText = "SELECT SerialNumberID FROM SerialMove WHERE(Prodact = @Prodact ) AND Inv_No = @InvoiceNo"
            cmd.Parameters.AddWithValue("@Prodact", Prodact)
            cmd.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            da.SelectCommand = cmd
            da.Fill(ds)
            Try
                cn.Open()
                cmd.ExecuteNonQuery()
                Return ds
            Catch ex As Exception
            Finally
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try
        End If

    End Function
    ''' <summary>
    ''' Groups the product's movement rows by serial and keeps serials with an even number of rows.
    ''' For example, a serial with a purchase row and a sale row counts 2 and is kept, while one
    ''' with only a purchase row counts 1 and is dropped. The second HAVING condition does not refer
    ''' to the group: it compares the product's total sales-return rows with its total sale rows. So
    ''' with 1 return and 3 sales every even-count serial is kept, and with 2 returns and 2 sales
    ''' the result is empty.
    ''' </summary>
    Public Shared Function ReturnSerial(ByVal Prodact As String) As DataSet
        If Prodact Is Nothing Then
            Return Nothing
        Else
            Dim cn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter
            cmd.Connection = cn
            cmd.CommandText = " SELECT      SerialNumberID FROM SerialMove WHERE (Prodact = @Prodact  )group by SerialNumberID having COUNT(SerialNumberID) % 2 = 0 AND  " &
                       "(SELECT      COUNT(SerialNumberID) AS M1 FROM SerialMove " &
                                      "WHERE rInv_No <> 0 AND Prodact = @Prodact)<  (SELECT     COUNT(SerialNumberID) AS M2 FROM SerialMove " &
                                                       "WHERE Inv_No <> 0 AND Prodact = @Prodact ) "
            cmd.Parameters.AddWithValue("@Prodact", Prodact)
            da.SelectCommand = cmd
            da.Fill(ds)
            Try
                cn.Open()
                cmd.ExecuteNonQuery()
                Return ds
            Catch ex As Exception
            Finally
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try
        End If

    End Function
    ''' <summary>
    ''' Returns every SerialMove column for one purchase voucher. Unlike the select functions above,
    ''' it has no Nothing check on its argument.
    ''' </summary>
    Public Shared Function EditSerial(ByVal Vou_No) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandText = " SELECT * FROM SerialMove WHERE ( Vou_No =@Vou_No  )"
        cmd.Parameters.AddWithValue("@Vou_No", Vou_No)
        da.SelectCommand = cmd
        da.Fill(ds)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Return ds
        Catch ex As Exception
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the result set of the stored procedure SP_SelectSerialMovePur for one product. There
    ''' is no Try, so any SQL error propagates to the caller.
    ''' </summary>
    Public Shared Function SelectPurchasesSerial(ByVal Prodact As String) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_SelectSerialMovePur"
        cmd.Parameters.AddWithValue("@Prodact", Prodact)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Builds the movement history of one serial of one product. TRANSACTIONS takes its label from
    ''' the first nonzero column in the order Vou_No, Inv_No, RVou_No, Rinv_no. date1 comes from the
    ''' matching header: MasterPurchase is joined twice under two aliases, once on Vou_No and once
    ''' on RVou_No, while sales come from MasterInvoice and sales returns from
    ''' MasterReturnsProduct.Return_Date. For example, a row with Vou_No 0 and Inv_No 15 takes the
    ''' sales label and the Sell_Date of invoice 15. Outer joins keep rows whose header is missing,
    ''' with a null date1.
    ''' </summary>
    Public Shared Function SelectSalesReportSerial(ByVal SreialID As String, ByVal Prodact As String) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandText = "     SELECT     SerialMove.SerialNumberID, SerialMove.RVou_No, SerialMove.Rinv_no, SerialMove.Inv_No, SerialMove.Vou_No, SerialMove.Prodact," &
                             "                              (CASE WHEN SerialMove.Vou_No <> 0 THEN 'مشتريات' WHEN SerialMove.Inv_No <> 0 THEN ' مبيعات' WHEN SerialMove.RVou_No <> 0 THEN ' مردود مشتريات' " &
                             "WHEN SerialMove.Rinv_no     <> 0 THEN ' مردود مبيعات' END) AS TRANSACTIONS, Products.P_ADesc," &
                             "                                                                                                          " &
                             "(CASE WHEN SerialMove.Vou_No <> 0 THEN MasterPurchase_1.Sell_Date WHEN SerialMove.Inv_No <> 0 THEN MasterInvoice.Sell_Date WHEN SerialMove.RVou_No <>" &
                             "                          0 THEN MasterPurchase.Sell_Date WHEN SerialMove.Rinv_no <> 0 THEN MasterReturnsProduct.Return_Date END) AS date1" &
                             "                                                             FROM         SerialMove LEFT OUTER JOIN" &
                             "                                                                                                                                                                                  Products ON SerialMove.Prodact = Products.P_ID LEFT OUTER JOIN" &
                             "                                                                                                                                     MasterPurchase AS MasterPurchase_1 ON SerialMove.Vou_No = MasterPurchase_1.Purchase_No LEFT OUTER JOIN" &
                             "                                                                                             MasterInvoice ON SerialMove.Inv_No = MasterInvoice.Invoice_No LEFT OUTER JOIN" &
                             "                                                                                                                      MasterReturnsProduct ON SerialMove.Rinv_no = MasterReturnsProduct.Master_No LEFT OUTER JOIN" &
                             "                                                                                                        MasterPurchase AS MasterPurchase ON SerialMove.RVou_No = MasterPurchase.Purchase_No" &
                             "                                                                                          WHERE     (SerialMove.SerialNumberID = @SerialNumberID) AND (SerialMove.Prodact = @Prodact)                                                                                                                      "
        cmd.Parameters.AddWithValue("@Prodact", Prodact)
        cmd.Parameters.AddWithValue("@SerialNumberID", SreialID)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Lists every movement of one product with the same TRANSACTIONS labels as the report at 328.
    ''' date1 here is ISNULL(purchase date, invoice date), so it uses only the Vou_No and Inv_No
    ''' joins, and a row matching neither gets a null date1.
    ''' </summary>
    Public Shared Function SelectSalesReportSerialOnePRodect(ByVal Prodact As String) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandText = "select SerialMove.SerialNumberID,SerialMove.RVou_No,SerialMove.Rinv_No, SerialMove.Inv_No, SerialMove.Vou_No, SerialMove.Prodact ,( isnull(MasterPurchase.Sell_Date,MasterInvoice.Sell_Date))as date1," &
" (CASE WHEN SerialMove.Vou_No <> 0 THEN 'مشتريات' WHEN SerialMove.Inv_No <> 0 THEN ' مبيعات' WHEN SerialMove.RVou_No <> 0 THEN ' مردود مشتريات' WHEN SerialMove.Rinv_no <> 0 THEN ' مردود مبيعات' END) AS TRANSACTIONS, Products.P_ADesc " &
" FROM         SerialMove LEFT OUTER JOIN Products ON SerialMove.Prodact = Products.P_ID LEFT OUTER JOIN " &
                      " MasterPurchase ON SerialMove.Vou_No = MasterPurchase.Purchase_No LEFT OUTER JOIN  " &
                       " MasterInvoice ON SerialMove.Inv_No = MasterInvoice.Invoice_No " &
" WHERE  SerialMove.Prodact = @Prodact "
        cmd.Parameters.AddWithValue("@Prodact", Prodact)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function
End Class
