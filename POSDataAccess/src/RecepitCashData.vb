' Reads and writes cash receipts in the ReceiptsCash table. Each shared method builds its own
' connection from SharedModule.ConStr and runs at most one parameterized statement or stored
' procedure; no other state is shared between calls. The insert and ModifyRecepitCash store
' DiffVal as ReceiptValue minus CashInBox, while ModifyRecepitCash2 sets it to 0. Readers return
' DataTables filled by SqlDataAdapter, or a single value taken from an output parameter. Error
' handling differs by method: the insert and some readers turn failures into 0 or a default, the
' update and delete methods rethrow, and the adapter-based readers let exceptions pass.
Imports System.Data.SqlClient
Imports System.Data

Public Class RecepitCashData
    ''' <summary>
    ''' Inserts one receipt row and returns 1 on success or 0 on any failure, never raising. The
    ''' caller supplies ReceiptNo; GetMaxRecepitCash gives the next number by the max-plus-one rule,
    ''' and nothing here checks that the number is unused.
    ''' </summary>
    Public Shared Function SaveRecepitCash(ByVal ReceiptNo As Integer, ByVal ReceiptDate As Date, ByVal ReceiptUserId As Integer,
                                           ByVal ReceiptPOSNo As Integer, ByVal ReceiptValue As Double,
                                           ByVal ReceiptDescription As String, ByVal ReceiptManager As String,
                                           ByVal CashInBox As String, ByVal SalesTotal As Double, ByVal ReturnTotal As Double)
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim isValid As Integer = 0
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' SQL Server computes DiffVal from the two parameters. CashInBox arrives as a string and
        ' is converted to float for the subtraction, so ReceiptValue 500 with CashInBox "480"
        ' stores DiffVal 20. A non-numeric CashInBox fails the insert, which then returns 0.
        cmd.CommandText = "INSERT INTO ReceiptsCash (ReceiptNo, ReceiptDate, ReceiptUserId, ReceiptPOSNo, ReceiptValue, ReceiptDescription,DiffVal,ReceiptManager,CashInBox,SalesTotal,ReturnTotal) VALUES (@ReceiptNo, @ReceiptDate, @ReceiptUserId, @ReceiptPOSNo, @ReceiptValue, @ReceiptDescription,@ReceiptValue - @CashInBox,@ReceiptManager,@CashInBox,@SalesTotal,@ReturnTotal)"
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)
        cmd.Parameters.AddWithValue("@ReceiptDate", ReceiptDate)
        cmd.Parameters.AddWithValue("@ReceiptUserId", ReceiptUserId)
        cmd.Parameters.AddWithValue("@ReceiptPOSNo", ReceiptPOSNo)
        cmd.Parameters.AddWithValue("@ReceiptValue", ReceiptValue)
        cmd.Parameters.AddWithValue("@ReceiptDescription", ReceiptDescription)
        cmd.Parameters.AddWithValue("@ReceiptManager", ReceiptManager)
        cmd.Parameters.AddWithValue("@CashInBox", CashInBox)
        cmd.Parameters.AddWithValue("@SalesTotal", SalesTotal)
        cmd.Parameters.AddWithValue("@ReturnTotal", ReturnTotal)
        cmd.Parameters.AddWithValue("ReturnValue", isValid)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            isValid = 1
        Catch ex As Exception
            isValid = 0
            Return isValid
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return isValid
    End Function

    ''' <summary>
    ''' Rewrites the editable fields of the receipt and recomputes DiffVal the same way as the
    ''' insert, so ReceiptValue 300 with CashInBox "320" stores -20. ReceiptDate, SalesTotal and
    ''' ReturnTotal are not touched.
    ''' </summary>
    Public Shared Function ModifyRecepitCash(ByVal ReceiptNo As Integer, ByVal ReceiptUserId As Integer,
                                             ByVal ReceiptPOSNo As Integer, ByVal ReceiptValue As Double,
                                             ByVal ReceiptDescription As String, ByVal ReceiptManager As String,
                                             ByVal CashInBox As String)
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "UPDATE ReceiptsCash SET ReceiptUserId = @ReceiptUserId,ReceiptPOSNo = @ReceiptPOSNo,ReceiptValue = @ReceiptValue,ReceiptDescription = @ReceiptDescription, ReceiptManager = @ReceiptManager,CashInBox = @CashInBox, DiffVal =  @ReceiptValue - @CashInBox WHERE ReceiptNo = @ReceiptNo "
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)
        cmd.Parameters.AddWithValue("@ReceiptUserId", ReceiptUserId)
        cmd.Parameters.AddWithValue("@ReceiptPOSNo", ReceiptPOSNo)
        cmd.Parameters.AddWithValue("@ReceiptValue", ReceiptValue)
        cmd.Parameters.AddWithValue("@ReceiptDescription", ReceiptDescription)
        cmd.Parameters.AddWithValue("@ReceiptManager", ReceiptManager)
        cmd.Parameters.AddWithValue("@CashInBox", CashInBox)
        ' Exceptions reach the caller. An unmatched ReceiptNo changes nothing and gives no
        ' signal.
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    Public Shared Function DeleteRecepitCash(ByVal ReceiptNo As Integer)
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' Removes every row carrying this ReceiptNo. Failure reaches the caller; no match ends silently.
        cmd.CommandText = "DELETE ReceiptsCash WHERE ReceiptNo = @ReceiptNo "
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Fill opens and closes the connection itself. An unmatched number yields a table with columns
    ''' but no rows, and errors reach the caller.
    ''' </summary>
    Public Shared Function GetRecepitCash(ReceiptNo As Integer) As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT * FROM ReceiptsCash WHERE ReceiptNo = @ReceiptNo"
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)

        sdd.SelectCommand = cmd

        sdd.Fill(dTable)

        Return dTable
    End Function

    Public Shared Function GetAllRecepitCash() As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT * FROM ReceiptsCash "

        sdd.SelectCommand = cmd

        sdd.Fill(dTable)

        Return dTable
    End Function

    ''' <summary>
    ''' Gets a receipt number from the stored procedure SP_GetLastSrl_Receipts through an output
    ''' parameter; which number it returns is decided inside the procedure.
    ''' </summary>
    Public Shared Function GetLastReceptNo() As Integer
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim ReceiptNo As Integer


        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_GetLastSrl_Receipts"
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)
        cmd.Parameters("@ReceiptNo").Direction = ParameterDirection.Output
        Try
            con.Open()
            ' The scalar result is ignored. Output parameters hold their values only after the
            ' command has run, so the read must follow this call.
            cmd.ExecuteScalar()
            ' A DBNull output cannot convert to Integer. That exception, like any other, reaches
            ' the caller.
            ReceiptNo = cmd.Parameters("@ReceiptNo").Value

            Return ReceiptNo
        Catch ex As Exception
            Throw

        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns at most one row, the highest-numbered receipt the user made on that calendar day, or
    ''' an empty table.
    ''' </summary>
    Public Shared Function GetRecepitCashForUser(ReceiptUserId As Integer, ReceiptDate As Date) As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' CONVERT(Date, ...) drops the stored time, so a receipt made at any time of day matches.
        ' The parameter keeps whatever time part the caller's value has, so it must be a midnight
        ' value for the equality to hold.
        cmd.CommandText = "SELECT Top(1) * FROM ReceiptsCash WHERE ReceiptUserId = @ReceiptUserId AND CONVERT(Date,ReceiptDate) = @ReceiptDate ORDER BY ReceiptNo DESC"
        cmd.Parameters.AddWithValue("@ReceiptUserId", ReceiptUserId)
        cmd.Parameters.AddWithValue("@ReceiptDate", ReceiptDate)
        sdd.SelectCommand = cmd
        sdd.Fill(dTable)

        Return dTable
    End Function


    ''' <summary>
    ''' Follows the same rule as GetRecepitCashForUser, keyed on the point-of-sale number instead of
    ''' the user.
    ''' </summary>
    Public Shared Function GetRecepitCashForPoint(ReceiptPOSNo As Integer, ReceiptDate As Date) As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT Top(1) * FROM ReceiptsCash WHERE ReceiptPOSNo = @ReceiptPOSNo AND CONVERT(Date,ReceiptDate) = @ReceiptDate ORDER BY ReceiptNo DESC"
        cmd.Parameters.AddWithValue("@ReceiptPOSNo", ReceiptPOSNo)
        cmd.Parameters.AddWithValue("@ReceiptDate", ReceiptDate)
        sdd.SelectCommand = cmd
        sdd.Fill(dTable)

        Return dTable
    End Function


    Public Shared Function GetMaxRecepitCash() As Integer
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' Next receipt number by max plus one: an empty table gives 1, and a highest number of 41
        ' gives 42. Two callers asking before either inserts get the same number.
        cmd.CommandText = "SELECT ISNULL(Max(ReceiptNo),0) + 1 FROM ReceiptsCash "
        sdd.SelectCommand = cmd
        sdd.Fill(dTable)

        ' The single cell comes back as Object and is converted to Integer on return.
        Return dTable.Rows(0)(0)
    End Function

    Public Shared Function GetRecepitCashFromDateToDate(FromDate As Date, ToDate As Date) As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' BETWEEN is inclusive at both ends. The inner join drops any receipt whose user ID has no
        ' matching Users row.
        cmd.CommandText = "SELECT ReceiptsCash.ReceiptNo,ReceiptsCash.ReceiptDate, Users.User_Full_Name, ReceiptsCash.ReceiptValue, ReceiptsCash.CashInBox, ReceiptsCash.DiffVal,ReceiptsCash.ReceiptUserId FROM ReceiptsCash INNER JOIN Users ON ReceiptsCash.ReceiptUserId = Users.Users_ID WHERE CONVERT(Date,ReceiptDate) Between @FromDate AND @ToDate ORDER BY ReceiptNo"
        ' .Date strips the time from both bounds, and the stored dates are converted the same way,
        ' so a receipt at 23:59 on ToDate is still included.
        cmd.Parameters.AddWithValue("@FromDate", FromDate.Date)
        cmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
        sdd.SelectCommand = cmd
        sdd.Fill(dTable)

        Return dTable
    End Function

    Public Shared Function GetDcuntRecepitCash() As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' Yields one row with the single column Dcunt, which is 0 for an empty table.
        cmd.CommandText = "SELECT   COUNT(ReceiptNo) AS Dcunt FROM  ReceiptsCash"

        sdd.SelectCommand = cmd

        sdd.Fill(dTable)

        Return dTable
    End Function

    Public Shared Function GetDmaxRecepitCash() As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' Yields one row whose Max column holds DBNull when the table is empty.
        cmd.CommandText = "SELECT   max(ReceiptNo) AS Max FROM  ReceiptsCash"

        sdd.SelectCommand = cmd

        sdd.Fill(dTable)

        Return dTable
    End Function
    Public Shared Function GetDateRecepitCash(ReceiptNo As Integer) As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' Returns only the ReceiptDate column. The table has no rows when the number is unknown.
        cmd.CommandText = "SELECT   ReceiptDate  FROM  ReceiptsCash whERE ReceiptNo = @ReceiptNo "
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)
        sdd.SelectCommand = cmd
        sdd.Fill(dTable)

        Return dTable

    End Function


    Public Shared Function GetValue(Sell_Date1 As Date, Sell_Date2 As Date) As DataTable
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT   Sum(Paid_Value) as NewValues  FROM  MasterInvoiceWHERE     (Sell_Date < @StartTime ') AND (Sell_Date > @EndTime) "
        cmd.Parameters.AddWithValue("@StartTime", Sell_Date1)
        cmd.Parameters.AddWithValue("@EndTime", Sell_Date2)

        Return dTable

    End Function

    ''' <summary>
    ''' Changes the cash figures of one receipt and leaves its date, description and totals as they
    ''' are. An unmatched number changes nothing.
    ''' </summary>
    Public Shared Function ModifyRecepitCash2(ByVal ReceiptNo As Integer, ByVal ReceiptValue As Double, ByVal CashInBox As String)
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "UPDATE ReceiptsCash SET DiffVal  = 0 , CashInBox = @CashInBox ,ReceiptValue  = @ReceiptValue where ReceiptNo = @ReceiptNo"
        cmd.Parameters.AddWithValue("@ReceiptValue", ReceiptValue)
        cmd.Parameters.AddWithValue("@CashInBox", CashInBox)
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)
        ' Exceptions reach the caller, so failure is reported.
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function


    Public Shared Function GetDateMaxRecepitCashValue() As Date
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim Date1 As Date
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' The SELECT assigns the date of the receipt with the highest ReceiptNo to the output
        ' parameter, and only that parameter is read afterwards.
        cmd.CommandText = "SELECT TOP(1) @Date = ReceiptDate   FROM  ReceiptsCash ORDER BY ReceiptNo DESC"
        cmd.Parameters.AddWithValue("@Date", Date1)
        cmd.Parameters("@Date").Direction = ParameterDirection.Output
        Try
            con.Open()
            cmd.ExecuteScalar()
            Date1 = cmd.Parameters("@Date").Value
            Return Date1
        Catch ex As Exception

            ' Any failure, including a value that cannot convert to Date, gives today's date
            ' instead of an exception.
            Return Now.Date
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sums ReceiptValue over a range built from separate date and time arguments, with both ends
    ''' inclusive.
    ''' </summary>
    Public Shared Function GetValueOfReceiptValue(ByVal FromDate, ByVal ToData, ByVal FromTime, ByVal ToTime) As Double

        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        Dim TotalValue As Double
        Dim dTable As New DataTable
        Dim sdd As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT  @TotalReceiptValue =Sum(ReceiptValue)      FROM  ReceiptsCash    where (ReceiptDate > =  @StartTime ) AND (ReceiptDate < = @EndTime) "
        ' Each bound is built as date text, a space, then time text, so a date string and "08:00"
        ' become one DateTime. This conversion runs before the Try, so an unparseable date or time
        ' reaches the caller, while database errors give 0.
        cmd.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(FromDate & " " & FromTime))
        cmd.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(ToData & " " & ToTime))

        cmd.Parameters.AddWithValue("@TotalReceiptValue", TotalValue)
        cmd.Parameters("@TotalReceiptValue").Direction = ParameterDirection.Output
        Try
            con.Open()
            cmd.ExecuteScalar()
            ' SUM over no matching rows is NULL. Converting that DBNull to Double throws, and the
            ' Catch turns it into 0.
            TotalValue = cmd.Parameters("@TotalReceiptValue").Value

            Return TotalValue
        Catch ex As Exception
            Return 0
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Function

    Public Shared Function ModifyRecepitCashInvNo(ByVal ReceiptNo As Integer, ByVal ReceiptDescription As String)
        Dim con As New SqlConnection(SharedModule.ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        ' Only ReceiptDescription changes. DiffVal, values and totals are left as they are, and
        ' errors reach the caller.
        cmd.CommandText = "UPDATE   ReceiptsCash SET ReceiptDescription = @ReceiptDescription   WHERE ReceiptNo = @ReceiptNo "
        cmd.Parameters.AddWithValue("@ReceiptNo", ReceiptNo)
        cmd.Parameters.AddWithValue("@ReceiptDescription", ReceiptDescription)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
End Class
