' Builds expense reports as DataTables by joining each expense to its point and type names, and in
' Get_VlaueOfExpense also to the point's company names and logo. Both methods take untyped
' parameters and turn date and time text into the @StartExp_Date and @EndExp_Date bounds the same
' way. They then append optional AND clauses for point and expense type, where -1 means no filter.
' Each clause and its parameter are added together before CommandText is set from the finished
' string.
Imports System.Data.SqlClient
Imports POSBuissnes

Public Class ExpenseReportData


    ''' <summary>
    ''' Parameters are untyped, so the comparisons with -1 and 0 and the string joins below are
    ''' resolved at run time.
    ''' </summary>
    Public Shared Function dtAllExpenseReport(StartDate, EndDate, StarTime, EndTime, PointNumber, ExpenseTypeID, MinValue, MaxValue, CompID, BranchID) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As SqlCommand = New SqlCommand()
        Dim sd1 As New SqlDataAdapter
        Dim DtAllProduct As DataTable
        cmd.Connection = con
        Dim strsql As String
        ' The LEFT JOIN keeps expenses that have no matching point, with Point_AName as NULL. The
        ' INNER JOIN drops any expense whose Exp_Type_No has no row in Expenses_Types.
        strsql = " SELECT     Expenses.Exp_Value, Expenses.Exp_Date, Points_Informations.Point_AName, Expenses_Types.ExpType_ADesc, " &
                 "Expenses_Types.ExpType_EDesc,   Expenses.Exp_Type_No, Expenses.Point_ID,Exp_Notes  " &
                  "FROM Expenses " & vbCrLf &
                 "  LEFT JOIN Points_Informations ON Expenses.Point_ID = Points_Informations.Point_ID  " & vbCrLf &
                 "  AND Points_Informations.CompID=Expenses.CompID AND Points_Informations.BranchID =Expenses.BranchID" & vbCrLf &
                 "  INNER JOIN Expenses_Types ON Expenses.Exp_Type_No = Expenses_Types.ExpType_ID  " &
                 "WHERE     (Expenses.Exp_Date >= @StartExp_Date) " & vbCrLf &
                 "AND (Expenses.Exp_Date <= @EndExp_Date) and Expenses.CompID = @CompID and Expenses.BranchID = @BranchID  "

        ' A time that trims to ":" counts as empty, and the bound then falls back to 00:00 for the
        ' start or 23:59:59 for the end. Otherwise date and time are joined with a space and
        ' parsed by Convert.ToDateTime under the current culture, which throws on text it cannot
        ' read.
        If StarTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@StartExp_Date", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@StartExp_Date", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            cmd.Parameters.AddWithValue("@EndExp_Date", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@EndExp_Date", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        ' A PointNumber of -1 switches this filter off; otherwise PointNumber is the bound point.
        If (PointNumber <> -1) Then
            strsql = strsql & " AND (Expenses.Point_ID = @point_No)"
            cmd.Parameters.AddWithValue("@point_No", PointNumber)
        End If

        If (ExpenseTypeID <> -1) Then
            strsql = strsql & " AND (Expenses.Exp_Type_No = @Exp_Type_No) "
            cmd.Parameters.AddWithValue("@Exp_Type_No", ExpenseTypeID)
        End If

        ' The upper bound applies only when MaxValue is above 0, and the lower bound only when
        ' MinValue is above 0.
        If MaxValue > 0 Then
            strsql = strsql & " AND (Expenses.Exp_Value <= @EndExp_Value)"
            cmd.Parameters.AddWithValue("@EndExp_Value", MaxValue)
        End If

        If MinValue <> -1 And Not MinValue <= 0 Then
            strsql = strsql & " AND (Expenses.Exp_Value >= @StartExp_Value) "
            cmd.Parameters.AddWithValue("@StartExp_Value", MinValue)
        End If
        cmd.CommandText = strsql
        cmd.CommandTimeout = 360
        sd1.SelectCommand = cmd
        DtAllProduct = New DataTable
        sd1.Fill(DtAllProduct)
        Return DtAllProduct

    End Function

    ''' <summary>
    ''' CompID and BranchID limit the expenses and their points to one company and branch.
    ''' </summary>
    Public Shared Function Get_VlaueOfExpense(StartDate, EndDate, StarTime, EndTime, PointNumber, cmbExpenseType, CompID, BranchID) As DataTable
        Dim cmd As SqlCommand
        Dim tbl As DataTable
        Dim Da As SqlDataAdapter

        Dim Conn As New SqlConnection(ConStr)
        cmd = New SqlCommand
        cmd.Connection = Conn
        Da = New SqlDataAdapter
        ' Types with no expenses would survive the LEFT JOIN, but the WHERE tests on Expenses
        ' columns are false for their NULL rows, so only types with expenses in the window appear.
        ' Company columns come through the point's Company_ID and are NULL when the expense has no
        ' matching point.
        Dim strSQL As String = " SELECT    Expenses_Types.ExpType_ADesc, Expenses_Types.ExpType_EDesc, Company_Informations_1.Comp_AName, " & _
                                                                               "Company_Informations_1.Comp_EName,   Expenses.Exp_Value, Points_Informations.Point_AName, Company_Informations_1.Comp_Logo, " & _
                                   "Expenses.Exp_Date ,Expenses.Exp_Notes  " & _
                                   "FROM Expenses_Types " & vbCrLf & _
                                   "LEFT JOIN  Expenses LEFT JOIN  Points_Informations ON Expenses.Point_ID = Points_Informations.Point_ID " & _
                                   "AND Points_Informations.CompID = Expenses.CompID AND Points_Informations.BranchNo = Expenses.BranchID ON " & _
                                   "Expenses_Types.ExpType_ID = Expenses.Exp_Type_No LEFT JOIN   Company_Informations AS Company_Informations_1 ON " & _
                                   "Points_Informations.Company_ID = Company_Informations_1.Comp_ID  " & _
                                   "WHERE     (Expenses.Exp_Date >= @StartExp_Date) AND (Expenses.Exp_Date <= @EndExp_Date) " & _
                                   "AND Expenses.CompID = @CompID AND Expenses.BranchID = @BranchID "


        ' Uses the same time fallback as dtAllExpenseReport. These conversions sit outside the
        ' Try, so a date that cannot be parsed still throws to the caller.
        If (StarTime.ToString.Trim <> ":") Then
            cmd.Parameters.AddWithValue("@StartExp_Date", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            cmd.Parameters.AddWithValue("@StartExp_Date", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If (EndTime.ToString.Trim <> ":") Then
            cmd.Parameters.AddWithValue("@EndExp_Date", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            cmd.Parameters.AddWithValue("@EndExp_Date", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If


        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        If (PointNumber <> -1) Then
            strSql = strSql & " AND (Expenses.Point_ID = @point_No)"
            ' The bound point is the selected PointNumber.
            cmd.Parameters.AddWithValue("@point_No", PointNumber)
        End If
        If (cmbExpenseType <> -1) Then
            strSql = strSql & " AND (Expenses.Exp_Type_No = @Exp_Type_No) "
            cmd.Parameters.AddWithValue("@Exp_Type_No", cmbExpenseType)
        End If
        ' A failure while filling is caught and dropped. The function then ends without a Return,
        ' so the caller receives Nothing instead of a table.
        Try
            cmd.CommandText = strSql
            cmd.CommandTimeout = 360
            Da.SelectCommand = cmd
            tbl = New DataTable
            Da.Fill(tbl)
            Return tbl
        Catch ex As Exception

        End Try

    End Function


End Class
