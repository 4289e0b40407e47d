' Reads and writes rows of the Expenses table and lists sale points. Each method builds its own
' SqlConnection from ConStr, or from the caller's CS in GetAll_PointSalesByDateBranchs, and keeps
' no state between calls. The write methods and SelectLastSrl_Expense open the connection inside
' Try/Finally, rethrow any failure, and close the connection in Finally. The readers leave opening
' and closing to SqlDataAdapter.Fill. AddExpense does not generate Exp_ID; the caller supplies it,
' and SelectLastSrl_Expense reports the current highest one for a company and branch.
Imports System.Data.SqlClient
Imports POSBuissnes

''' <summary>
''' Shared data-access methods for the Expenses table. Most queries are scoped by CompID and
''' BranchID. The caller-supplied connection sum is not.
''' </summary>
Public Class ExpenseData

    ''' <summary>
    ''' Each matching expense row is paired with every row of Company_Informations by the CROSS
    ''' JOIN, so one expense comes back once per row of that table, and not at all when that table
    ''' is empty. Fill opens and closes the connection itself, and the objects are disposed only
    ''' after it has run.
    ''' </summary>
    Public Shared Function ReturnExpensesByID(ByVal Exp_ID As Integer, CompID As Integer, BranchID As Integer)

        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim Da As New SqlDataAdapter

        cmd.Connection = Conn
        cmd.CommandText = "  SELECT   * FROM Expenses CROSS JOIN  Company_Informations   WHERE     (Expenses.Exp_ID = @Exp_ID) and  Expenses.CompID = @CompID and Expenses.BranchID = @BranchID "


        cmd.Parameters.AddWithValue("@Exp_ID", Exp_ID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        ' CommandTimeout is in seconds, so this query may run 222 seconds before failing instead
        ' of the default 30.
        cmd.CommandTimeout = 222
        Da.SelectCommand = cmd

        Dim tbl As New DataTable()
        Da.Fill(tbl)

        cmd.Dispose()
        Conn.Dispose()
        Da.Dispose()
        Return tbl

    End Function

    ''' <summary>
    ''' Inserts one expense under the Exp_ID, company and branch the caller gives. Parameters are
    ''' bound by name, so the order they are added in need not match the column list.
    ''' </summary>
    Public Shared Function AddExpense(ByVal ExpID As Integer, ExpTypeNo As Integer, ByVal ExpValue As Double, ByVal ExpDate As Date,
                                 ByVal Notes As String, ByVal DeducteFomFundPoint As Boolean, ByVal PointID As Integer,
                                 ByVal UserNo As Integer, CompID As Integer, BranchID As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Conn
        cmd.CommandText = "INSERT INTO Expenses (Exp_ID,Exp_Type_No, Exp_Value, Exp_Notes, Exp_Date, Point_Deducte, Point_ID,UserNo,CompID,BranchID)VALUES     (@Exp_ID,@Exp_Type_No,@Exp_Value,@Exp_Notes,@Exp_Date,@Point_Deducte,@Point_ID,@UserNo,@CompID,@BranchID)"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Exp_ID", ExpID)
        cmd.Parameters.AddWithValue("@Exp_Type_No", ExpTypeNo)
        cmd.Parameters.AddWithValue("@Exp_Value", ExpValue)
        cmd.Parameters.AddWithValue("@Exp_Date", ExpDate)
        cmd.Parameters.AddWithValue("@Point_Deducte", DeducteFomFundPoint)
        cmd.Parameters.AddWithValue("@Point_ID", PointID)
        cmd.Parameters.AddWithValue("@UserNo", UserNo)

        ' In VB a String compared with = Nothing is also true when it is empty, so both Nothing
        ' and "" are stored as NULL in Exp_Notes.
        If (Notes = Nothing) Then
            cmd.Parameters.AddWithValue("@Exp_Notes", System.DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Exp_Notes", Notes)
        End If
        ' Exceptions from Open or the insert are passed on to the caller; the connection is
        ' closed either way.
        Try
            Conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Overwrites every editable column of the row matched by Exp_ID, CompID and BranchID; those
    ''' three are only matched and never changed. If no row matches, zero rows are affected and no
    ''' error is raised.
    ''' </summary>
    Public Shared Function UpdateExpense(ByVal ExpID As Integer, ExpTypeNo As Integer, ByVal ExpValue As Double, ByVal ExpDate As Date,
                                 ByVal Notes As String, ByVal DeducteFomFundPoint As Boolean, ByVal PointID As Integer,
                                ByVal UserNo As Integer, CompID As Integer, BranchID As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Conn
        cmd.CommandText = "UPDATE    Expenses SET              Exp_Type_No = @Exp_Type_No, Exp_Value = @Exp_Value, Exp_Notes = @Exp_Notes, Exp_Date = @Exp_Date, Point_Deducte = @Point_Deducte, Point_ID=@Point_ID,UserNo = @UserNo WHERE     (Exp_ID = @Exp_ID) and CompID = @CompID and BranchID = @BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Exp_ID", ExpID)
        cmd.Parameters.AddWithValue("@Exp_Type_No", ExpTypeNo)
        cmd.Parameters.AddWithValue("@Exp_Value", ExpValue)
        cmd.Parameters.AddWithValue("@Exp_Date", ExpDate)
        cmd.Parameters.AddWithValue("@Point_Deducte", DeducteFomFundPoint)
        cmd.Parameters.AddWithValue("@Point_ID", PointID)
        cmd.Parameters.AddWithValue("@UserNo", UserNo)
        ' As in AddExpense, Notes that is Nothing or empty is stored as NULL.
        If (Notes = Nothing) Then
            cmd.Parameters.AddWithValue("@Exp_Notes", System.DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Exp_Notes", Notes)
        End If
        Try
            Conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Function

    Public Shared Function DeleteExpense(ByVal ExpID As Integer, CompID As Integer, BranchID As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Conn
        cmd.CommandType = CommandType.StoredProcedure
        ' Exp_ID is numbered per company and branch, so the row is chosen by all three.
        cmd.CommandText = "SP_Delete_Expense"
        cmd.Parameters.AddWithValue("@ExpID", ExpID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the same columns as SelectExpenseInformations for every expense of the branch. With
    ''' no expenses it returns an empty table, not Nothing.
    ''' </summary>
    Public Shared Function SelectAll_ExpenseInformations(CompID As Integer, BranchID As Integer) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim tbl As New DataTable
        Dim Da As New SqlDataAdapter
        cmd.Connection = Conn
        cmd.CommandText = "SELECT Exp_Type_No, Exp_Value, Exp_Notes, Exp_Date, Point_Deducte, Exp_ID, Point_ID,UserNo" & vbCrLf &
                          "                            FROM Expenses  where  CompID=@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Da.SelectCommand = cmd
        Da.Fill(tbl)
        Return tbl
    End Function

    ''' <summary>
    ''' Returns one row per distinct year that has an expense, with the integer year placed under
    ''' the column name Exp_Date. Two expenses in different months of the same year give one row.
    ''' </summary>
    Public Shared Function SelectAllExpenseYear(CompID As Integer, BranchID As Integer) As DataTable


        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim tbl As New DataTable
        Dim Da As New SqlDataAdapter

        cmd.Connection = Conn


        cmd.CommandText = "SELECT    DISTINCT Year(Exp_Date)AS Exp_Date FROM Expenses where  CompID=@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Da.SelectCommand = cmd
        Da.Fill(tbl)
        Return tbl

    End Function

    ''' <summary>
    ''' The table has zero rows when this Exp_ID does not exist for the given company and branch.
    ''' </summary>
    Public Shared Function SelectExpenseInformations(ByVal ExpID As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim tbl As New DataTable
        Dim Da As New SqlDataAdapter

        cmd.Connection = Conn
        cmd.CommandText = "SELECT Exp_Type_No, Exp_Value, Exp_Notes, Exp_Date, Point_Deducte, Exp_ID, Point_ID,UserNo FROM Expenses WHERE (Exp_ID = @Exp_ID) and CompID=@CompID and BranchID=@BranchID"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Exp_ID", ExpID)
        Da.SelectCommand = cmd
        Da.Fill(tbl)
        Return tbl
    End Function

    ''' <summary>
    ''' Returns the highest Exp_ID for the company and branch; for example, it returns 7 when only
    ''' IDs 3 and 7 exist.
    ''' </summary>
    Public Shared Function SelectLastSrl_Expense(CompID As Integer, BranchID As Integer) As Integer
        Dim NoExpID As Integer
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Conn
        cmd.CommandText = "Select @ExpID = Max(Exp_ID) From Expenses  where  CompID=@CompID and BranchID=@BranchID "
        ' AddWithValue with NoExpID, which is 0, types the parameter as an integer. Setting its
        ' Direction to Output lets the SELECT assign MAX into it.
        cmd.Parameters.AddWithValue("@ExpID", NoExpID)
        cmd.Parameters("@ExpID").Direction = ParameterDirection.Output
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            Conn.Open()
            ' ExecuteScalar only runs the statement here. Its return value is ignored, and the
            ' result is read from the output parameter instead.
            cmd.ExecuteScalar()
            ' With no expenses for the branch, MAX is NULL and the function returns 0. Any
            ' failure is passed on to the caller.
            If Not IsDBNull(cmd.Parameters("@ExpID").Value) Then
                NoExpID = cmd.Parameters("@ExpID").Value
            End If
            Return NoExpID
        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The argument order here is branch first, then company. The branch value is matched against
    ''' the BranchNo column of Points_Informations.
    ''' </summary>
    Public Shared Function SelectAll_PointSales(BranchNo As Integer, CompID As Integer)

        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim tbl As New DataTable
        Dim Da As New SqlDataAdapter

        cmd.Connection = Conn
        cmd.CommandText = "SELECT Point_ID, Point_AName, Point_EName FROM Points_Informations where CompID=@CompID and (BranchNo=@BranchID )"
        cmd.Parameters.AddWithValue("@BranchID", BranchNo)
        cmd.Parameters.AddWithValue("@CompID", CompID)

        Da.SelectCommand = cmd
        Da.Fill(tbl)
        Return tbl

    End Function

    ''' <summary>
    ''' Sums Exp_Value of expenses deducted from a point (Point_Deducte = 1) for one company and
    ''' branch. The result is a one-row table, and that row holds NULL when nothing matches.
    ''' </summary>
    Public Shared Function GetAll_PointSalesByDate(ByVal FromDate As Date, ByVal ToDate As Date,
                                               ByVal POSNo As Integer, ByVal UserNo As Integer, BranchNo As Integer, CompID As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim tbl As New DataTable
        Dim Da As New SqlDataAdapter
        cmd.Connection = Conn
        ' CONVERT(DATE, ...) drops the time part, so an expense late in the day on ToDate still
        ' falls inside BETWEEN.
        Dim strSelect As String = "SELECT SUM(Exp_Value) AS Exp_Value FROM Expenses " & vbCrLf &
            "WHERE CONVERT(DATE,Exp_Date) BETWEEN @FromDate AND @ToDate AND Point_Deducte = 1 AND CompID =@CompID and BranchID = @BranchID "
        cmd.Parameters.AddWithValue("@BranchID", BranchNo)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        ' A POSNo above 0 limits the sum to that point, while 0 or less takes every Point_ID above
        ' 0. For example, POSNo 0 with UserNo 5 appends " AND Point_ID > 0 " and then " AND UserNo
        ' = @UserNo ".
        If (POSNo > 0) Then
            strSelect += " AND Point_ID = @Point_ID "
            cmd.Parameters.AddWithValue("@Point_ID", POSNo)
        Else
            strSelect += " AND Point_ID > 0 "
        End If

        ' A UserNo of 0 or less adds neither the clause nor the @UserNo parameter.
        If (UserNo > 0) Then
            strSelect += " AND UserNo = @UserNo "
            cmd.Parameters.AddWithValue("@UserNo", UserNo)
        End If
        cmd.Parameters.AddWithValue("@FromDate", FromDate)
        cmd.Parameters.AddWithValue("@ToDate", ToDate)
        cmd.CommandText = strSelect
        Da.SelectCommand = cmd
        Da.Fill(tbl)
        Return tbl

    End Function

    ''' <summary>
    ''' Uses the same date and point rules as GetAll_PointSalesByDate but has no Point_Deducte or
    ''' user condition. It therefore sums qualifying expenses whether or not they were deducted from
    ''' the point.
    ''' </summary>
    Public Shared Function GetAll_PointSalesByDateBranchs(ByVal CS As String, ByVal FromDate As Date, ByVal ToDate As Date,
                                               ByVal POSNo As Integer)
        Dim Conn As New SqlConnection(CS)
        Dim cmd As New SqlCommand
        Dim tbl As New DataTable
        Dim Da As New SqlDataAdapter
        cmd.Connection = Conn
        Dim strSelect As String = "SELECT SUM(Exp_Value) AS Exp_Value FROM Expenses " &
            "WHERE CONVERT(DATE,Exp_Date) BETWEEN @FromDate AND @ToDate "
        If (POSNo > 0) Then
            strSelect += " AND Point_ID = @Point_ID "
            cmd.Parameters.AddWithValue("@Point_ID", POSNo)
        Else
            strSelect += " AND Point_ID > 0 "
        End If


        cmd.Parameters.AddWithValue("@FromDate", FromDate)
        cmd.Parameters.AddWithValue("@ToDate", ToDate)
        cmd.CommandText = strSelect
        Da.SelectCommand = cmd
        Da.Fill(tbl)
        Return tbl

    End Function


End Class
