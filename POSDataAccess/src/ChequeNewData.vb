' Provides two plain-SQL helpers. One deletes an AccountDetail row in the ConStrAccount database.
' The other lists payment vouchers in a date range from ConStr, left-joined to BankBranches so
' that vouchers without a matching branch still appear with a null BankAcc. Each helper opens and
' closes its own connection.
Imports System.Data
Imports System.Data.SqlClient

Public Class ChequeNewData
    Public Shared Function DeletChequeAcc(ReciptVoucherId)
        Dim Conn As New SqlConnection(ConStrAccount)
        Dim Command As New SqlCommand
        Command.Connection = Conn

        Command.CommandType = CommandType.Text
        Command.CommandText = "DELETE FROM AccountDetail where AccountDetailID = @ReciptVoucherId"
        Command.Parameters.AddWithValue("@ReciptVoucherId", ReciptVoucherId)
        Try
            Conn.Open()
            Command.ExecuteNonQuery()
            ' Returns 1 whenever the statement runs, even if no row matched. Any exception yields
            ' 0 and is not passed on.
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function


    Public Shared Function SelectAllVoucherTypes(ByVal StartDate, ByVal EndDate) As DataTable
        Dim PS_Conn As New SqlConnection(ConStr)
        Dim PS_Command As New SqlCommand
        Dim PS_DataTable As New DataTable
        Dim PS_DataAdapter As New SqlDataAdapter

        PS_Command.Connection = PS_Conn
        PS_Command.CommandType = CommandType.Text

        PS_Command.CommandText = "SELECT Pymnt_Vouch_ID, Pymnt_Vouch_Date, Paid_To, Pymnt_Vouch_Val, isnull(Statment,'') as Statment, Pymnt_Vouch_Type, Payment_Vouchers.Bank_No, BankBrch_No, Check_No, Check_Date, Deposite, FirstUser, Visibility,   " & _
                                 "Pymnt_Time, UserName ,BankBranches.BankAcc  FROM Payment_Vouchers  left JOIN BankBranches ON Payment_Vouchers.Bank_No = BankBranches.Bank_No AND Payment_Vouchers.BankBrch_No = BankBranches.Bank_Branch_ID  WHERE     (Pymnt_Vouch_Date >=@StartDate and Pymnt_Vouch_Date <=@EndDate) order by Pymnt_Vouch_ID "

        ' The dates are joined with a time as text and parsed with the current culture, so they
        ' must be date-only text. The range runs from midnight of StartDate through 23:59:59 of
        ' EndDate.
        PS_Command.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate & " " & "00:00:00.000"))
        PS_Command.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate & " " & "23:59:59"))
        ' Open sits outside the Try, so a connection failure reaches the caller. A Fill failure is
        ' swallowed, and the table is returned as filled so far, possibly empty.
        PS_Conn.Open()
        Try
            PS_DataAdapter.SelectCommand = PS_Command
            PS_DataAdapter.Fill(PS_DataTable)
        Catch ex As Exception
        Finally
            PS_Conn.Close()
        End Try
        Return PS_DataTable
    End Function

   
End Class
