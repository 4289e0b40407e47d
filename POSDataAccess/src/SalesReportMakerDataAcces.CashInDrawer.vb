' Sums Paid_Value of invoices whose payment type is 1 or 2, for one company and branch, within a
' sell-time window, giving the cash-in-drawer figure. The SQL text and its parameters are built up
' together, with optional point and cashier filters added only when asked for. The result is 0
' when nothing matches.
Imports POSBuissnes
Imports System.Data.SqlClient

Partial Public Class SalesReportMakerDataAcces

    Public Shared Function GetCashInDrawer(ByVal StartDate, ByVal EndDate, ByVal CasherID, ByVal Point_Number, ByVal StarTime, ByVal EndTime, ByVal CompID, ByVal BranchID) As Double
        Dim Command As SqlCommand = New SqlCommand
        Dim con As SqlConnection = New SqlConnection(SharedModule.ConStr())
        Dim sqlstr As String


        sqlstr = "SELECT SUM(Paid_Value) AS CashInDrawer   FROM MasterInvoice  WHERE     (payment_type_No = 1 OR payment_type_No = 2) " & vbCrLf &
            "AND (MasterInvoice.Sell_Time >= @Start_Sell_Time)  " & vbCrLf &
            "AND (MasterInvoice.Sell_Time <= @End_Sell_Time) and Company_No = @CompID and Branch_No= @BranchID "

        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)

        ' A time of just ":" counts as no time given. The window then widens to the whole day:
        ' midnight at the start and 23:59:59 at the end.
        If StarTime.ToString.Trim <> ":" Then
            Command.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            Command.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        If EndTime.ToString.Trim <> ":" Then
            Command.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Command.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        Command.Connection = con
        ' -1 means no filter. Each appended clause gets its matching parameter, so the text and
        ' parameters stay in step.
        If Point_Number <> -1 Then

            sqlstr = sqlstr & " AND (MasterInvoice.point_No = @point_No) "
            Command.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        If CasherID <> -1 Then
            sqlstr = sqlstr & " AND (Cashier_No = @Users_ID)"
            Command.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        Dim CashInDrawer As Double
        Try
            Command.CommandText = sqlstr
            Command.CommandTimeout = 360
            con.Open()
            ' SUM over no matching rows returns NULL, which is reported as 0.
            If IsDBNull(Command.ExecuteScalar) Then
                CashInDrawer = 0
            Else
                CashInDrawer = CDbl(Command.ExecuteScalar)
            End If
            Return CashInDrawer

        Finally
            ' Closes the connection whether the query succeeds or throws.
            con.Close()
        End Try
    End Function

End Class
