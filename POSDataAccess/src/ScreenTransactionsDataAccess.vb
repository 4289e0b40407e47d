' Reads and writes the ScreensTransactions table, which holds one or more rows per order or table
' shown on a screen. Insert_ScreenTransaction adds rows with UploadScreen cleared,
' Get_AllScreenTransactions fetches the oldest InProcess orders, the update methods change a row's
' status, note or upload flag, and Delete_OldScreenTransaction purges rows two or more days old.
' Each method opens its own connection from ConStr and closes it in Finally, so no connection is
' held between calls. Exceptions are only printed to the debug output, and the function then ends
' without Return, so callers get Nothing, False or 0. Get_OrderNoCompleted also keeps state
' between calls in TableNoCompleted.
Imports System.Data.SqlClient

Public Class ScreenTransactionsDataAccess

    ''' <summary>
    ''' Last value returned by Get_OrderNoCompleted, starting at 0. It is shared by every caller in
    ''' the process, and the next call skips rows whose column equals it.
    ''' </summary>
    Shared TableNoCompleted As Integer = 0
    ''' <summary>
    ''' Returns up to five pending orders, oldest first, with one row per Table_No and Invoice_No
    ''' pair even when that pair has several rows.
    ''' </summary>
    Public Shared Function Get_AllScreenTransactions() As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim dt As New DataTable
        Dim sql As String = ""
        Try
            command.Connection = conn
            ' ROW_NUMBER numbers the rows of each pair by TransactionDate, and rn = 1 keeps only
            ' the earliest. For example, if table 7, invoice 12 has InProcess rows at 10:00 and
            ' 10:05, only the 10:00 row can be returned, and it is ranked against other pairs by
            ' that time.
            sql = "WITH Ranked AS (
                    SELECT *, ROW_NUMBER() OVER (PARTITION BY Table_No, Invoice_No ORDER BY TransactionDate) AS rn
                    FROM ScreensTransactions
                    WHERE OrderStatus = 'InProcess'
                    )
                    SELECT TOP 5 *
                    FROM Ranked
                    WHERE rn = 1
                    ORDER BY TransactionDate"
            command.CommandText = sql
            command.Parameters.AddWithValue("@OrderStatus", "InProcess")
            command.Parameters.AddWithValue("@Upload", False)
            conn.Open()
            adapter.SelectCommand = command
            adapter.Fill(dt)
            Return dt
        Catch ex As Exception
            ' After a failure the function ends without Return, so callers receive Nothing rather
            ' than an empty table.
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Sets the note on every row with the given Table_No, not just the latest one.
    ''' </summary>
    Public Shared Function Update_NoteDriveThru(orderNo As Integer, Note As String) As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim Result As Boolean = False
        Dim Sql As String = ""
        Try
            command.Connection = conn
            Sql = "Update ScreensTransactions SET Notes = @Note WHERE Table_No = @OrderNo"
            command.CommandText = Sql
            command.Parameters.AddWithValue("@Note", Note)
            command.Parameters.AddWithValue("@OrderNo", orderNo)
            conn.Open()
            ' ExecuteNonQuery returns the number of affected rows, which converts to Boolean as 0
            ' to False and any other count to True. For example, three rows for table 5 give True,
            ' and no matching row gives False.
            Result = command.ExecuteNonQuery()
            Return Result
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function
    Public Shared Function Get_ScreenTransaction(Id As Integer) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim dt As DataTable
        Dim Sql As String = ""
        Try
            command.Connection = conn
            command.CommandType = CommandType.Text
            Sql = ""
            command.CommandText = Sql
            conn.Open()
            adapter.SelectCommand = command
            adapter.Fill(dt)
            Return dt
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function
    Public Shared Function Delete_OldScreenTransaction() As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim Result As Boolean = False
        Dim Sql As String = ""
        Try
            command.Connection = conn
            command.CommandType = CommandType.Text
            ' Both sides are cast to DATE, so the time of day is ignored and whole days are
            ' compared. If today is day D, rows dated D-2 or earlier are deleted and rows from D-1
            ' and D are kept.
            Sql = "DELETE FROM ScreensTransactions WHERE CAST(TransactionDate  AS DATE ) <= CAST(DATEADD(DAY, -2, CAST(GETDATE() AS DATE)) AS DATE)"
            command.CommandText = Sql
            conn.Open()
            Result = command.ExecuteNonQuery()
            Return Result
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' The parameters are untyped, so AddWithValue takes each SQL type from the runtime value the
    ''' caller passes.
    ''' </summary>
    Public Shared Function Insert_ScreenTransaction(ScreenNo, OrderStatus, OrderDate, Inv_id, Table_No, Point_id, Comp_id, Branch_id, Note) As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim Result As Boolean = False
        Dim Sql As String = ""
        Try
            command.Connection = conn
            command.CommandType = CommandType.Text
            Sql = "INSERT INTO ScreensTransactions (Screen_No, OrderStatus, TransactionDate, Invoice_No, Table_No,Point_id,Comp_id,Branch_id,UpLoadScreen,Notes) " &
                " VALUES(@ScreenNo, @OrderStatus, @OrderDate, @Inv_id, @TableNo,@Point_id,@Comp_id,@Branch_id,@Upload,@Note)"
            command.CommandText = Sql
            command.Parameters.AddWithValue("@ScreenNo", ScreenNo)
            command.Parameters.AddWithValue("@OrderStatus", OrderStatus)
            command.Parameters.AddWithValue("@OrderDate", OrderDate)
            command.Parameters.AddWithValue("@Inv_id", Inv_id)
            command.Parameters.AddWithValue("@TableNo", Table_No)
            command.Parameters.AddWithValue("@Point_id", Point_id)
            command.Parameters.AddWithValue("@Comp_id", Comp_id)
            command.Parameters.AddWithValue("@Branch_id", Branch_id)
            ' New rows start as not yet uploaded. DistinctionOrderUpLoadedToScreenInDatabase or
            ' Update_ScreenTransactionUpload sets the flag later.
            command.Parameters.AddWithValue("@Upload", False)
            ' In Visual Basic, Nothing = "" is True, so both an empty string and Nothing store
            ' NULL in Notes.
            command.Parameters.AddWithValue("@Note", IIf(Note = "", DBNull.Value, Note))
            conn.Open()
            Result = command.ExecuteNonQuery()
            Return Result
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the value of the named column from a Completed row whose value differs from the one
    ''' returned last time. Repeated calls therefore move on to another order instead of returning
    ''' the same one again.
    ''' </summary>
    Public Shared Function Get_OrderNoCompleted(destinations As String) As Integer
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim OrderNo As Integer = 0
        Dim Sql As String = ""
        Try
            command.Connection = conn
            ' The column name in destinations is placed into the SQL text directly, because a
            ' parameter can only supply values. isNull turns a NULL column value into 0.
            Sql = "SELECT isNull(" & $"{destinations},0) " & "FROM ScreensTransactions" &
                    " WHERE OrderStatus =  @Completed AND " & $"{destinations} <> @TableNo"
            command.CommandText = Sql
            command.Parameters.AddWithValue("@Completed", "Completed")
            command.Parameters.AddWithValue("@TableNo", TableNoCompleted)
            conn.Open()
            ' If no completed row matches, ExecuteScalar returns Nothing, which converts to 0 and
            ' resets TableNoCompleted. A value outside the Integer range throws, returns 0 and
            ' leaves TableNoCompleted unchanged.
            OrderNo = command.ExecuteScalar()
            ' ExecuteScalar reads the first column of the first row the server returns. There is
            ' no ORDER BY, so which Completed row that is depends on the server. For example, if
            ' the last call returned 4, rows with 4 are skipped and the next may return 9.
            TableNoCompleted = OrderNo
            Return OrderNo
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            destinations = ""
            conn.Close()

        End Try
    End Function
    ''' <summary>
    ''' Returns every row for the given Table_No, including rows of any status, or an empty table if
    ''' there are none.
    ''' </summary>
    Public Shared Function Get_InfoOrder(Id As String) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim dt As New DataTable
        Dim Sql As String = ""
        Try
            command.Connection = conn
            command.CommandType = CommandType.Text
            Sql = "SELECT * FROM ScreensTransactions WHERE Table_No =  @Id"
            command.Parameters.AddWithValue("@Id", Id)
            command.CommandText = Sql
            conn.Open()
            adapter.SelectCommand = command
            adapter.Fill(dt)
            Return dt
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function
    Public Shared Function Get_TransByTableNo(TableNo As String) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim dt As New DataTable
        Dim Sql As String = ""
        Try
            command.Connection = conn
            command.CommandType = CommandType.Text
            ' The row with the highest trans_id is the most recently inserted row for the table.
            ' The result is an empty table when the table number has no rows.
            Sql = "SELECT top 1*  FROM ScreensTransactions
                        where Table_no=@TableNo
                        order by trans_id desc"
            command.Parameters.AddWithValue("@TableNo", TableNo)
            command.CommandText = Sql
            conn.Open()
            adapter.SelectCommand = command
            adapter.Fill(dt)
            Return dt
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' destinationUpdate names the column that is compared with Id. For example, with "Table_No"
    ''' and Id 7, every row of table 7 gets the new status.
    ''' </summary>
    Public Shared Function Update_ScreenTransaction(Id As Integer, OrderStatus As String, destinationUpdate As String) As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim Result As Boolean = False
        Dim Sql As String = ""
        Try
            command.Connection = conn
            Sql = $"Update ScreensTransactions SET OrderStatus = @OrderStatus WHERE {destinationUpdate} = " & " @Id"
            command.CommandText = Sql
            command.Parameters.AddWithValue("@OrderStatus", OrderStatus)
            command.Parameters.AddWithValue("@Id", Id)
            conn.Open()
            Result = command.ExecuteNonQuery()
            Return Result
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            destinationUpdate = ""
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Works like Update_ScreenTransaction, but sets the UploadScreen flag on every row whose named
    ''' column equals Id.
    ''' </summary>
    Public Shared Function Update_ScreenTransactionUpload(Id As Integer, Status As Boolean, destinationUpdate As String) As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim Result As Boolean = False
        Dim Sql As String = ""
        Try
            command.Connection = conn
            Sql = $"Update ScreensTransactions SET UploadScreen = @status WHERE {destinationUpdate} = " & " @Id"
            command.CommandText = Sql
            command.Parameters.AddWithValue("@status", Status)
            command.Parameters.AddWithValue("@Id", Id)
            conn.Open()
            Result = command.ExecuteNonQuery()
            Return Result
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            destinationUpdate = ""
            conn.Close()
        End Try
    End Function
    Public Shared Function Delete_ScreenTransaction() As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim Result As Boolean = False
        Dim Sql As String = ""
        Try
            command.Connection = conn
            command.CommandType = CommandType.Text
            Sql = ""
            command.CommandText = Sql
            conn.Open()
            Result = command.ExecuteNonQuery()
            Return Result
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Marks a single row, chosen by its Trans_id, as uploaded to the screen. It returns True when
    ''' that row exists.
    ''' </summary>
    Public Shared Function DistinctionOrderUpLoadedToScreenInDatabase(Trans_id As Integer) As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim da As New SqlDataAdapter()
        Dim Result As Boolean = False
        Dim Sql As String = ""
        Try
            command.Connection = conn
            command.CommandType = CommandType.Text
            Sql = "UPDATE screensTransactions SET UploadScreen = @UpLoad " &
                    "WHERE Trans_id = @Trans_id"
            command.CommandText = Sql
            command.Parameters.AddWithValue("@Upload", True)
            command.Parameters.AddWithValue("@Trans_id", Trans_id)
            conn.Open()
            Result = command.ExecuteNonQuery()
            Return Result
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Close()
        End Try
    End Function
End Class
