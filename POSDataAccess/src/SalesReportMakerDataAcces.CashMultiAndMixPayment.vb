' Builds payment totals for a sales tax report, over invoices split across several payments, by
' composing parameterized SQL against MixPayment, MasterInvoice and SlaveInv. All three shared
' functions follow the same sequence. They build the start and end timestamps from separate date
' and time arguments and bind the branch. They then append an AND clause and a parameter for each
' filter argument not set to its "all" value, which is -1, "Select All", or 0 for InvNo.
' Get_CashMulti returns one row of three category sums, while the other two total deduplicated
' payment rows in memory and return a Double. No state is shared between calls; each creates and
' disposes its own connection, command and adapter.
Imports System.Data.SqlClient
Imports POSBuissnes
Imports POSBuissnes.PosUsers


Partial Public Class SalesReportMakerDataAcces

#Region "Rep_Sales_Tax_Report"

#Region "Get_CashMulti"

    ''' <summary>
    ''' Returns a one-row table with SumCashMulti (payment types 1 and 2), SumVisaMulti (3, 4, 10,
    ''' 12) and SumFoodStampMulti (11). Because the SELECT aggregates without GROUP BY and wraps
    ''' each SUM in ISNULL, the row is present with zeros even when no payment matches.
    ''' </summary>
    Public Shared Function Get_CashMulti(StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime, BranchNo, CustomerNo, TaxPer, PaymentType, Optional InvNo = 0) As DataTable

        Dim Con As New SqlConnection(ConStr())
        Dim Cmd As New SqlCommand
        Dim Adp As New SqlDataAdapter
        Cmd.Connection = Con
        Dim Sql_Qur As String
        ' The ReturnPayments CTE sums, per branch, the type 3, 4, 10 and 12 payments of
        ' payment_type_No 8 invoices that are referenced by returns in the time window. The scalar
        ' subquery adds the total over all branches to SumCashMulti exactly once, not once per
        ' joined row.
        Sql_Qur = "  
WITH ReturnPayments AS (
    SELECT 
        MR.Branch_No,
        SUM(Mix.Payment_Value) AS ReturnPaymentValue
    FROM MasterReturnsProduct MR
    INNER JOIN MasterInvoice M 
        ON M.Invoice_No = MR.ReferanceInvoiceNo 
       AND MR.Branch_No = M.Branch_No
    INNER JOIN MixPayment Mix 
        ON Mix.Inv_No = M.Invoice_No 
       AND Mix.CompID = M.Company_no 
       AND Mix.BranchID = M.Branch_No
    WHERE 

MR.Return_Time >= @Start_Sell_Time AND MR.Return_Time <= @End_Sell_Time and 
(MR.Branch_No = @BranchNo or @BranchNo=-1)
      AND M.payment_type_No = 8
      AND Mix.Payment_Type IN (3, 4, 10, 12)
    GROUP BY MR.Branch_No
)

  SELECT 
    ISNULL(
        SUM(
            CASE 
                WHEN MP.Payment_Type IN (1, 2) 
                THEN MP.Payment_Value
                ELSE 0 
            END
        ), 0
    ) + ISNULL((SELECT SUM(RP2.ReturnPaymentValue) FROM ReturnPayments RP2), 0) AS SumCashMulti,

    ISNULL(
        SUM(
            CASE 
                WHEN MP.Payment_Type IN (3, 4, 10, 12) 
                THEN MP.Payment_Value 
                ELSE 0 
            END
        ), 0
    ) AS SumVisaMulti,

    ISNULL(
        SUM(
            CASE 
                WHEN MP.Payment_Type = 11 
                THEN MP.Payment_Value 
                ELSE 0 
            END
        ), 0
    ) AS SumFoodStampMulti

FROM MixPayment MP
INNER JOIN MasterInvoice MI 
    ON MI.Invoice_No = MP.Inv_No 
   AND MI.Branch_No = MP.BranchID  
LEFT JOIN ReturnPayments RP 
    ON RP.Branch_No = MI.Branch_No

WHERE  
 MI.Sell_Time >= @Start_Sell_Time  AND MI.Sell_Time <= @End_Sell_Time  
AND (MI.Branch_No = @BranchNo OR @BranchNo = -1) 
AND (MP.BranchID = @BranchNo OR @BranchNo = -1) 
AND MP.Payment_Type IN (1,2,3,4,10,11,12)


"

        ' A time argument that trims to ":" falls back to the whole day: the start becomes
        ' StartDate at 00:00 and the end becomes EndDate at 23:59:59.
        If Not StartTime.ToString().Trim() = ":" Then
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If Not EndTime.ToString().Trim() = ":" Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' A BranchNo of -1 is bound like any other value; the "OR @BranchNo = -1" terms in the SQL
        ' turn it into "all branches" for both the CTE and the outer query.
        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)


        ' The query text ends inside the outer WHERE, so every clause appended from here on
        ' filters only the main invoices and not the ReturnPayments CTE.
        If (CasherID <> -1) Then
            Sql_Qur = Sql_Qur & (" AND (MI.Cashier_No = @Users_ID)")
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)

        End If

        If (Point_Number <> -1) Then
            Sql_Qur = Sql_Qur & (" AND (MI.point_No = @point_No) ")
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Not PaymentType = -1 Then
            Sql_Qur = Sql_Qur & " AND (MI.payment_type_No = @PaymentType) "
            Cmd.Parameters.AddWithValue("@PaymentType", PaymentType)
        End If

        If Not CustomerNo = -1 Then
            Sql_Qur = Sql_Qur & (" AND (MI.Customer_No = @CustomerNo) ")
            Cmd.Parameters.AddWithValue("@CustomerNo", CustomerNo)
        End If

        ' TaxPer arrives as a percentage and is compared with SlaveInv.Tax_Per as a fraction; for
        ' example, "15" binds 0.15. EXISTS is used so that several matching invoice lines do not
        ' multiply the payment sums.
        If (Not TaxPer = "Select All") Then
            Sql_Qur = Sql_Qur & (" AND EXISTS (SELECT 1 FROM SlaveInv WHERE SlaveInv.Inv_No = MI.Invoice_No AND SlaveInv.CompID = MI.Company_no AND SlaveInv.BranchNo = MI.Branch_No AND SlaveInv.Tax_Per = @TaxPer) ")
            Cmd.Parameters.AddWithValue("@TaxPer", TaxPer * 0.01)
        End If

        ' InvNo defaults to 0, which means all invoices.
        If Not InvNo = 0 Then
            Sql_Qur = Sql_Qur & (" AND (MP.Inv_No = @InvNo) ")
            Cmd.Parameters.AddWithValue("@InvNo", InvNo)
        End If
        Dim Dt As New DataTable
        ' The connection is never opened explicitly; Fill opens and closes it itself. If the query
        ' throws, the exception is caught and the function falls through to return Nothing.
        Try

            Cmd.CommandText = Sql_Qur
            Cmd.CommandTimeout = 360
            Adp.SelectCommand = Cmd
            Adp.Fill(Dt)
            Return Dt


        Catch ex As Exception
        Finally
            Cmd.Dispose()
            Con.Dispose()
            Adp.Dispose()
            Dt.Dispose()
        End Try

    End Function
#End Region

#Region "Get_MixPayment"

    ''' <summary>
    ''' Returns the sum of split payments on payment_type_No 8 invoices in the window, optionally
    ''' narrowed to one payment type, rounded to two decimals. It returns 0 when nothing matches or
    ''' when the query throws.
    ''' </summary>
    Public Shared Function Get_MixPayment(StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime, BranchNo, CustomerNo, TaxPer, PaymentType, Optional InvNo = 0) As Double
        Dim Con As New SqlConnection(ConStr())
        Dim Cmd As New SqlCommand
        Dim Adp As New SqlDataAdapter
        Dim Sql_Qur As String
        Dim Sum_Value As Double = 0.0
        Cmd.Connection = Con
        ' Joining SlaveInv yields one row per invoice line, so each payment repeats. DISTINCT over
        ' the payment key columns collapses those copies, so a payment of 40 on a three-line
        ' invoice counts once, not as 120.
        Sql_Qur = " select DISTINCT MixPayment.Inv_No, MixPayment.CompID, MixPayment.BranchID, MixPayment.PayID, MixPayment.Payment_Value as Payment_Value   From MixPayment      " _
           & "INNER JOIN MasterInvoice ON MasterInvoice.Invoice_No = MixPayment.Inv_No  and MixPayment.CompID = MasterInvoice.Company_No and  MixPayment.BranchID = MasterInvoice.Branch_No    " _
            & " inner Join SlaveInv On SlaveInv.Inv_No=MasterInvoice.Invoice_No and MixPayment.CompID = SlaveInv.CompID and  MixPayment.BranchID = SlaveInv.BranchNo     " _
           & " WHERE(MasterInvoice.Sell_Time >= @Start_Sell_Time) And (MasterInvoice.Sell_Time <= @End_Sell_Time)     And (MasterInvoice.Branch_No = @BranchNo Or @BranchNo = -1) And (MasterInvoice.payment_type_No = 8) "


        If Not StartTime.ToString().Trim() = ":" Then
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If Not EndTime.ToString().Trim() = ":" Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)


        If (CasherID <> -1) Then
            Sql_Qur = Sql_Qur & (" AND (MasterInvoice.Cashier_No = @Users_ID)")
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)

        End If

        If (Point_Number <> -1) Then
            Sql_Qur = Sql_Qur & (" AND (MasterInvoice.point_No = @point_No) ")
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        ' PaymentType 1 and 2 are both mapped to MixPayment type 2 without binding @PaymentType.
        ' Any other value except -1 filters on that exact type.
        If (PaymentType = 1 Or PaymentType = 2) Then
            Sql_Qur = Sql_Qur & (" AND (MixPayment.Payment_Type = 2 ) ")
        ElseIf Not PaymentType = -1 Then
            Sql_Qur = Sql_Qur & (" AND (MixPayment.Payment_Type = @PaymentType) ")
            Cmd.Parameters.AddWithValue("@PaymentType", PaymentType)
        End If

        If Not CustomerNo = -1 Then
            Sql_Qur = Sql_Qur & (" AND (MasterInvoice.Customer_No = @CustomerNo) ")
            Cmd.Parameters.AddWithValue("@CustomerNo", CustomerNo)
        End If

        ' Here the tax filter is a plain join condition; the DISTINCT above removes the duplicates
        ' that several matching lines would produce.
        If (Not TaxPer = "Select All") Then
            Sql_Qur = Sql_Qur & (" AND (SlaveInv.Tax_Per = @TaxPer) ")
            Cmd.Parameters.AddWithValue("@TaxPer", TaxPer * 0.01)
        End If

        If Not InvNo = 0 Then
            Sql_Qur = Sql_Qur & (" AND (MixPayment.Inv_No = @InvNo) ")
            Cmd.Parameters.AddWithValue("@InvNo", InvNo)
        End If
        Dim Dt As New DataTable
        Try
            Con.Open()
            Cmd.CommandText = Sql_Qur
            Cmd.CommandTimeout = 360
            Adp.SelectCommand = Cmd
            Cmd.ExecuteScalar()
            Adp.Fill(Dt)


            ' DataTable.Compute returns DBNull for a Sum over zero rows, which Math.Round could
            ' not convert, so an empty result keeps the initial 0.0.
            If Not Dt.Rows.Count = 0 Then
                ' The sum is rounded to two decimals; for example, payments of 10.125 and 5.002
                ' give 15.127, which returns as 15.13.
                Sum_Value = Math.Round(Dt.Compute("Sum(Payment_Value)", ""), 2)
            End If

            Return Sum_Value

        Catch ex As Exception
        Finally
            Cmd.Dispose()
            Con.Dispose()
            Adp.Dispose()
            Dt.Dispose()
        End Try
    End Function

#End Region


    ''' <summary>
    ''' Returns the unrounded sum of type 2 split payments on payment_type_No 8 invoices in the
    ''' window, or 0 when none match or the query throws.
    ''' </summary>
    Public Shared Function Get_SumCashMixPayment(StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime, BranchNo, CustomerNo, TaxPer, PaymentType, Optional InvNo = 0) As Double
        Dim Con As New SqlConnection(ConStr())
        Dim Cmd As New SqlCommand
        Dim Adp As New SqlDataAdapter
        Dim Sql_Qur As String
        Dim Sum_Value As Double = 0.0
        Cmd.Connection = Con
        ' The payment type is fixed at 2 in the base query, so no payment type clause is appended
        ' below. DISTINCT removes the per-line duplicates that the SlaveInv join creates.
        Sql_Qur = " select DISTINCT MixPayment.Inv_No, MixPayment.CompID, MixPayment.BranchID, MixPayment.PayID, MixPayment.Payment_Value as Payment_Value   From MixPayment      " _
           & "INNER JOIN MasterInvoice ON MasterInvoice.Invoice_No = MixPayment.Inv_No and MixPayment.CompID= MasterInvoice.Company_No and  MixPayment.BranchID = MasterInvoice.Branch_No    " _
            & " inner Join SlaveInv On SlaveInv.Inv_No=MasterInvoice.Invoice_No  and MixPayment.CompID = SlaveInv.CompID and  MixPayment.BranchID= SlaveInv.BranchNo    " _
           & " WHERE(MasterInvoice.Sell_Time >= @Start_Sell_Time) And (MasterInvoice.Sell_Time <= @End_Sell_Time)     And (MasterInvoice.Branch_No = @BranchNo Or @BranchNo = -1) And (MasterInvoice.payment_type_No = 8) " & "AND (MixPayment.Payment_Type = 2 )  "


        If Not StartTime.ToString().Trim() = ":" Then
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StartTime))
        Else
            Cmd.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If Not EndTime.ToString().Trim() = ":" Then
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Cmd.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)


        If (CasherID <> -1) Then
            Sql_Qur = Sql_Qur & (" AND (MasterInvoice.Cashier_No = @Users_ID)")
            Cmd.Parameters.AddWithValue("@Users_ID", CasherID)

        End If

        If (Point_Number <> -1) Then
            Sql_Qur = Sql_Qur & (" AND (MasterInvoice.point_No = @point_No) ")
            Cmd.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Not CustomerNo = -1 Then
            Sql_Qur = Sql_Qur & (" AND (MasterInvoice.Customer_No = @CustomerNo) ")
            Cmd.Parameters.AddWithValue("@CustomerNo", CustomerNo)
        End If

        ' As in Get_MixPayment, a TaxPer such as "5" binds 0.05 and keeps only payments whose
        ' invoice has a line at that rate.
        If (Not TaxPer = "Select All") Then
            Sql_Qur = Sql_Qur & (" AND (SlaveInv.Tax_Per = @TaxPer) ")
            Cmd.Parameters.AddWithValue("@TaxPer", TaxPer * 0.01)
        End If

        If Not InvNo = 0 Then
            Sql_Qur = Sql_Qur & (" AND (MixPayment.Inv_No = @InvNo) ")
            Cmd.Parameters.AddWithValue("@InvNo", InvNo)
        End If
        Dim Dt As New DataTable
        Try
            Con.Open()
            Cmd.CommandText = Sql_Qur
            Cmd.CommandTimeout = 360
            Adp.SelectCommand = Cmd
            Cmd.ExecuteScalar()
            Adp.Fill(Dt)

            ' The empty check keeps the DBNull that Compute returns for zero rows from reaching
            ' the Double.
            If Not Dt.Rows.Count = 0 Then
                ' Unlike Get_MixPayment, this total is not rounded, so callers get full Double
                ' precision.
                Sum_Value = Dt.Compute("Sum(Payment_Value)", "")
            End If

            Return Sum_Value

        Catch ex As Exception
        Finally
            Cmd.Dispose()
            Con.Dispose()
            Adp.Dispose()
            Dt.Dispose()

        End Try
    End Function

#End Region


End Class
