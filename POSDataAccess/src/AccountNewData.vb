' Reads and writes voucher rows in the Acc_Tran_day table through the ConStrAccount connection
' string. Each shared function builds its own SqlConnection and command, binds its arguments as
' parameters and runs a single statement, so the functions share no state beyond that connection
' string. GetVono yields the next voucher number for a voucher type, company and branch.
' InsertAccount stores one row that can carry that number, and DeleteAccount removes rows by the
' same four keys. Insert and delete report the outcome as 1 or 0, while GetVono lets database
' errors reach the caller.
Imports System.Data.SqlClient
Imports POSBuissnes

Public Class AccountNewData

#Region "Get Voucher number"

    ''' <summary>
    ''' Parameters are untyped, so AddWithValue infers each SQL type from the runtime value the
    ''' caller passes.
    ''' </summary>
    Public Shared Function DeleteAccount(ByVal Vono,
                                             ByVal VoutcherTypeNo,
                                             ByVal CompanyID,
                                             ByVal BranchID) As Integer


        Dim con As New SqlConnection(ConStrAccount)
        Dim Com As New SqlCommand
        Com.Connection = con
        Com.CommandType = CommandType.Text
        ' All four conditions must match, so every row of one voucher is removed at once, and rows
        ' of the same number under another voucher type, company or branch stay untouched.
        Com.CommandText = "DELETE FROM  Acc_Tran_day WHERE Vo_no =@Vono and VoutcherTypeNo = @VoutcherTypeNo and CompanyID=@CompanyID and BranchID=@BranchID "
        Com.Parameters.AddWithValue("@Vono", Vono)
        Com.Parameters.AddWithValue("@VoutcherTypeNo", VoutcherTypeNo)
        Com.Parameters.AddWithValue("@CompanyID", CompanyID)
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            con.Open()
            Com.ExecuteNonQuery()
            ' The result is 1 even when no row matched, because the affected-row count from
            ' ExecuteNonQuery is ignored.
            Return 1
        Catch ex As Exception
            ' Any failure, including a failed Open, is swallowed and reported only as 0, so
            ' callers must check the result to learn of an error.
            Return 0
        Finally
            ' The check avoids closing a connection that never opened when Open itself threw.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' The result is scoped to one voucher type, company and branch, so each such combination
    ''' numbers its vouchers independently.
    ''' </summary>
    Public Shared Function GetVono(ByVal VoucherTypeID, ByVal CompanyID, ByVal BranchID) As Integer

        Dim Con As New SqlConnection(ConStrAccount)
        Dim Com As New SqlCommand
        Dim DT As New DataTable
        Dim DA As New SqlDataAdapter
        Com.Connection = Con
        Com.CommandType = CommandType.Text
        ' The aggregate always returns exactly one row. For example, if existing Vo_no values for
        ' the keys are 3 and 7, MAX gives 7 and the result is 8. If no rows match, MAX is NULL,
        ' isnull turns it into 0, and the first number is 1.
        Com.CommandText = "SELECT isnull( MAX(Vo_no),0) + 1 As Vono" _
            & " From Acc_Tran_day" _
            & " Where VoutcherTypeNo = @VoutcherTypeNo  and CompanyID=@CompanyID and BranchID=@BranchID"
        Com.Parameters.AddWithValue("@VoutcherTypeNo", VoucherTypeID)
        Com.Parameters.AddWithValue("@CompanyID", CompanyID)
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        DA.SelectCommand = Com
        ' Fill opens and closes the connection itself because it starts closed, so no Try or
        ' Finally is needed here.
        DA.Fill(DT)
        ' Row 0 always exists because of the aggregate, and the value is converted implicitly to
        ' Integer on return.
        Return DT.Rows(0).Item(0)


    End Function
#End Region

    ''' <summary>
    ''' Only Vo_date is required. Every other column falls back to its default. Month, Year and
    ''' BranchID default to 1, and all other numeric fields default to 0, so callers should pass
    ''' every value that matters.
    ''' </summary>
    Public Shared Function InsertAccount(ByVal Vo_date As Date _
                                         , Optional TranNumber As Integer = 0 _
                                         , Optional ByVal AccountDetailNO As String = "" _
                                         , Optional VoutcherTypeNo As Integer = 0 _
                                         , Optional ByVal Vo_no As Integer = 0 _
                                         , Optional Debt As Double = 0 _
                                         , Optional Credit As Double = 0 _
                                         , Optional C_Debt As Double = 0 _
                                         , Optional C_Credit As Double = 0 _
                                         , Optional Subject As String = "" _
                                         , Optional CostCenter As Integer = 0 _
                                         , Optional TranType As Integer = 0 _
                                         , Optional SalesMan As Integer = 0 _
                                         , Optional Fix As Integer = 0 _
                                         , Optional cname As String = "" _
                                         , Optional Month As Integer = 1 _
                                         , Optional Year As Integer = 1 _
                                         , Optional FixMonth As Integer = 0 _
                                         , Optional CConverter As Double = 0 _
                                         , Optional CurrancyID As Integer = 0 _
                                         , Optional TranStatusID As Integer = 0 _
                                         , Optional UserTypeID As Integer = 0 _
                                         , Optional CompanyID As Integer = 0 _
                                         , Optional Fname1 As String = "" _
                                         , Optional Fname2 As String = "" _
                                         , Optional First As Boolean = False _
                                         , Optional last As Boolean = False _
                                         , Optional UserName As String = "" _
                                         , Optional BranchID As Integer = 1 _
           ) As Integer

        Dim conn As New SqlConnection(ConStrAccount)
        Dim Com As New SqlCommand

        Com.Connection = conn
        Com.CommandType = CommandType.Text
        ' Column order and the @ placeholders line up one to one with the parameters added below.
        ' Any new column needs an entry in both lists and a matching AddWithValue call.
        Com.CommandText = "INSERT INTO Acc_Tran_day (TranNumber,AccountDetailNO,VoutcherTypeNo,Vo_no, Vo_date, Debt, Credit, C_Debt,C_Credit, Subject,CostCenter,TranType,SalesMan,Fix,cname,Month,Year,FixMonth,CConverter,CurrancyID, TranStatusID, UserTypeID, CompanyID, Fname1, Fname2, First, last, UserName, BranchID  ) " _
                        & "VALUES( @TranNumber,@AccountDetailNO,@VoutcherTypeNo,@Vo_no, @Vo_date, @Debt, @Credit, @C_Debt,@C_Credit, @Subject,@CostCenter,@TranType,@SalesMan,@Fix,@cname,@Month,@Year,@FixMonth,@CConverter,@CurrancyID, @TranStatusID, @UserTypeID, @CompanyID, @Fname1, @Fname2, @First, @last, @UserName,@BranchID)"
        Com.Parameters.AddWithValue("@TranNumber", TranNumber)
        Com.Parameters.AddWithValue("@AccountDetailNO", AccountDetailNO)
        Com.Parameters.AddWithValue("@VoutcherTypeNo", VoutcherTypeNo)
        Com.Parameters.AddWithValue("@Vo_no", Vo_no)
        Com.Parameters.AddWithValue("@Vo_date", Vo_date)
        Com.Parameters.AddWithValue("@Debt", Debt)
        Com.Parameters.AddWithValue("@Credit", Credit)
        Com.Parameters.AddWithValue("@C_Debt", C_Debt)
        Com.Parameters.AddWithValue("@C_Credit", C_Credit)
        Com.Parameters.AddWithValue("@Subject", Subject)
        Com.Parameters.AddWithValue("@CostCenter", CostCenter)
        Com.Parameters.AddWithValue("@TranType", TranType)
        Com.Parameters.AddWithValue("@SalesMan", SalesMan)
        Com.Parameters.AddWithValue("@Fix", Fix)
        Com.Parameters.AddWithValue("@cname", cname)
        Com.Parameters.AddWithValue("@Month", Month)
        Com.Parameters.AddWithValue("@Year", Year)
        Com.Parameters.AddWithValue("@FixMonth", FixMonth)
        Com.Parameters.AddWithValue("@CConverter", CConverter)
        Com.Parameters.AddWithValue("@CurrancyID", CurrancyID)
        Com.Parameters.AddWithValue("@TranStatusID", TranStatusID)
        Com.Parameters.AddWithValue("@UserTypeID", UserTypeID)
        Com.Parameters.AddWithValue("@CompanyID", CompanyID)
        Com.Parameters.AddWithValue("@Fname1", Fname1)
        Com.Parameters.AddWithValue("@Fname2", Fname2)
        Com.Parameters.AddWithValue("@First", First)
        Com.Parameters.AddWithValue("@last", last)
        Com.Parameters.AddWithValue("@UserName", UserName)
        Com.Parameters.AddWithValue("@BranchID", BranchID)
        ' This follows the same pattern as DeleteAccount: 1 after the insert runs, 0 on any
        ' exception, and the connection is closed in Finally.
        Try
            conn.Open()
            Com.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try

    End Function

End Class
