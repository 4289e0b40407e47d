Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration.ConfigurationManager

''' <summary>
''' Static data access for Receipt_Vouchers and the credit reports built on MasterInvoice and return
''' tables. Every method opens its own connection from ConStr. A BranchID of -1 means all branches
''' wherever the query tests for it.
''' </summary>
Public Class ReceiptVoucherData

    ''' <summary>
    ''' This inserts one voucher with a caller-chosen ID. Empty text, zero bank numbers and an unset
    ''' CheckDate are stored as NULL. IsPremiums is written to the IsPremium column. Any failure is
    ''' swallowed and the function returns 0.
    ''' </summary>
    Public Shared Function AddReceiptVoucher(ByVal RecVouchID As Integer,
                                             ByVal RecVouchDate As Date,
                                             ByVal ReceiptFrom As Integer,
                                             ByVal RecVouchVal As Double,
                                             ByVal Statment As String,
                                             ByVal RecVouchType As Integer,
                                             ByVal BankNo As Integer,
                                             ByVal BankBrchNo As Integer,
                                             ByVal CheckNo As String,
                                             ByVal CheckDate As Date,
                                             ByVal Deposite As Boolean,
                                             ByVal FirstUser As Boolean,
                                             ByVal visibility As Boolean,
                                             ByVal ToPoint As Boolean,
                                             ByVal PosNo As String,
                                             ByVal UserNo As String,
                                             ByVal IsPremiums As Boolean,
                                           ByVal CompID As Integer,
                                                    ByVal BranchID As Integer)

        ' If ConStr is not a well-formed connection string, this constructor throws before the Try
        ' below, so that error reaches the caller even though every later failure in this method
        ' is swallowed. The connection itself is opened only inside the Try.
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand

        SQLCmd.Connection = SQLCon

        ' Columns and VALUES pair up by position, so the nineteenth column, IsPremium, takes
        ' @IsPremiums. The names in the text are bound to SQLCmd.Parameters by name, not by the
        ' order in which they are added. That is why @CompID and @BranchID can be added first and
        ' @IsPremiums last.
        SQLCmd.CommandText = "INSERT INTO Receipt_Vouchers (Receipt_Voucher_ID, Receipt_Voucher_Date, Receipt_From, Receipt_Voucher_Val, 
                        Statment, Receipt_Voucher_Type, Bank_No, BankBrch_No, Check_No, Check_Date,  
                        Deposite, FirstUser, Visibility,ToPoint,PosNo,UserNo,IsPremium,CompID,BranchID) 
                          VALUES (@Receipt_Voucher_ID,@Receipt_Voucher_Date,@Receipt_From,@Receipt_Voucher_Val,@Statment,
                        @Receipt_Voucher_Type,@Bank_No,@BankBrch_No,@Check_No,@Check_Date,@Deposite,@FirstUser,
                        @Visibility,@ToPoint,@PosNo,@UserNo,@IsPremiums,@CompID,@BranchID)"

        ' AddWithValue infers each SQL type from the .NET value. Integer becomes Int, Double
        ' becomes Float, Date becomes DateTime, Boolean becomes Bit and String becomes NVarChar.
        ' The server then converts to the column's own type where the two differ.
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_ID", RecVouchID)
        ' The date is stored with whatever time part it carries. The reports further down read it
        ' in different ways: some compare calendar days only, some stop at 23:59 on the end day,
        ' and some stop at the end day's midnight. A late time can therefore fall inside one
        ' report's range and outside another's.
        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_Date", RecVouchDate)
        SQLCmd.Parameters.AddWithValue("@Receipt_From", ReceiptFrom)
        ' A Double is sent as Float, so a value such as 0.1 travels in binary floating point. The
        ' column's own type decides how it is finally stored.
        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_Val", RecVouchVal)

        ' VB string equality treats Nothing and "" as equal, so both null and empty text are
        ' stored as NULL.
        If Statment = vbNullString Then
            SQLCmd.Parameters.AddWithValue("@Statment", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@Statment", Statment)
        End If

        ' The voucher type has no null mapping, so 0 is stored as 0. Several reports join this
        ' column to PaymentsTypes.Pymnt_Type_ID, and the statement of account compares it with 1
        ' to choose its description text.
        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_Type", RecVouchType)

        ' Bank and branch number 0 mean no bank, and are stored as NULL.
        If BankNo = 0 Then
            ' Bank and branch are tested separately, so a voucher can hold a bank number with a
            ' NULL branch, or the reverse.
            SQLCmd.Parameters.AddWithValue("@Bank_No", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@Bank_No", BankNo)
        End If

        If BankBrchNo = 0 Then
            SQLCmd.Parameters.AddWithValue("@BankBrch_No", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@BankBrch_No", BankBrchNo)
        End If

        If CheckNo = vbNullString Then
            SQLCmd.Parameters.AddWithValue("@Check_No", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@Check_No", CheckNo)
        End If

        ' A Date left at Nothing is 1 January of year 1, below the lowest SQL Server datetime year
        ' of 1753. It is therefore stored as NULL instead of being sent.
        If CheckDate = Nothing Then
            SQLCmd.Parameters.AddWithValue("@Check_Date", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@Check_Date", CheckDate)
        End If

        ' The reports below read these flags. Visibility 0 makes a voucher count as 0 in most
        ' sums, and ToPoint 1 or 0 decides which of the two point-receipt totals includes it.
        ' Because they are Booleans, the values written here are always 0 or 1 and never NULL.
        SQLCmd.Parameters.AddWithValue("@Deposite", Deposite)
        SQLCmd.Parameters.AddWithValue("@FirstUser", FirstUser)
        SQLCmd.Parameters.AddWithValue("@Visibility", visibility)
        SQLCmd.Parameters.AddWithValue("@ToPoint", ToPoint)
        ' Empty or Nothing PosNo becomes NULL. The parameter is declared Int so that the null
        ' carries a concrete type. A non-empty value is sent as text for the server to convert.
        If PosNo <> "" Then
            SQLCmd.Parameters.AddWithValue("@PosNo", PosNo)
        Else
            SQLCmd.Parameters.Add("@PosNo", SqlDbType.Int)
            SQLCmd.Parameters("@PosNo").Value = DBNull.Value
        End If
        If UserNo <> "" Then
            SQLCmd.Parameters.AddWithValue("@UserNo", UserNo)
        Else
            SQLCmd.Parameters.Add("@UserNo", SqlDbType.Int)
            SQLCmd.Parameters("@UserNo").Value = DBNull.Value
        End If
        ' NewID starts at the Integer default of 0. That value is used to create the parameter and
        ' is also the result if anything below fails.
        Dim NewID As Integer
        ' The initial 0 is replaced by the batch's return value after ExecuteNonQuery. If reading
        ' or converting it fails, the exception is swallowed and 0 is returned.
        SQLCmd.Parameters.AddWithValue("ReturnValue", NewID)
        ' A parameter with ReturnValue direction sends nothing to the server and its name does not
        ' appear in the SQL text, so it does not need the @ prefix.
        SQLCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        SQLCmd.Parameters.AddWithValue("@IsPremiums", IsPremiums)
        Try

            ' Because Open is inside the Try, a server that cannot be reached is also swallowed,
            ' and the caller sees only the 0 result.
            SQLCon.Open()
            ' The row count from ExecuteNonQuery is discarded. Any SQL error, for example a row
            ' rejected by a constraint on the table, ends in the empty Catch, so no exception
            ' reaches the caller.
            SQLCmd.ExecuteNonQuery()

            ' Assigning the Object value to an Integer depends on late conversion, which Option
            ' Strict Off allows. A DBNull value cannot convert, so it throws InvalidCastException,
            ' and NewID stays 0 through the Catch.
            NewID = SQLCmd.Parameters("ReturnValue").Value

        Catch ex As Exception
        Finally
            ' Finally runs after success and after a swallowed error alike. The State test skips
            ' Close when Open itself failed and the connection never opened.
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return NewID
    End Function

    ''' <summary>
    ''' This updates every column of the voucher matched by ID, company and branch. The ID itself is
    ''' never changed, and null mapping follows AddReceiptVoucher. If no row matches, nothing
    ''' changes. Failures are swallowed.
    ''' </summary>
    Public Shared Function ModifyUser(ByVal RecVouchDate As Date,
                                             ByVal ReceiptFrom As Integer,
                                             ByVal RecVouchVal As Double,
                                             ByVal Statment As String,
                                             ByVal RecVouchType As Integer,
                                             ByVal BankNo As Integer,
                                             ByVal BankBrchNo As Integer,
                                             ByVal CheckNo As String,
                                             ByVal CheckDate As Date,
                                             ByVal Deposite As Boolean,
                                             ByVal FirstUser As Boolean,
                                             ByVal Visibility As Boolean,
                                             ByVal RecVouchID As Integer,
                                             ByVal ToPoint As Boolean,
                                             ByVal PosNo As String,
                                             ByVal UserNo As String, ByVal IsPremiums As Boolean, ByVal CompID As Integer,
                                                    ByVal BranchID As Integer)

        ' The null mapping below repeats AddReceiptVoucher's checks one for one. A change to how a
        ' value is stored must be made in both methods, or the insert and update paths will store
        ' the same input differently.
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand

        SQLCmd.Connection = SQLCon
        ' Every non-key column is overwritten, so the caller must pass the current values of any
        ' fields it does not mean to change. An empty Statment or CheckNo, a zero bank number or
        ' an unset CheckDate clears the stored value to NULL even if the voucher had one.
        SQLCmd.CommandText = " UPDATE    Receipt_Vouchers  SET   Receipt_Voucher_Date = @Receipt_Voucher_Date,
                        Receipt_From = @Receipt_From, Receipt_Voucher_Val = @Receipt_Voucher_Val,
                        Statment = @Statment, 
                        Receipt_Voucher_Type = @Receipt_Voucher_Type, Bank_No = @Bank_No,
                        BankBrch_No = @BankBrch_No, Check_No = @Check_No, Check_Date = @Check_Date, 
                        Deposite = @Deposite, FirstUser = @FirstUser,
                        Visibility = @Visibility,ToPoint = @ToPoint,PosNo = @PosNo , UserNo = @UserNo , IsPremium = @IsPremiums 
                            WHERE     (Receipt_Voucher_ID = @Receipt_Voucher_ID) and CompID= @CompID and BranchID=@BranchID "
        ' CompID and BranchID appear only in the WHERE, like the ID. This call therefore cannot
        ' move a voucher to another company or branch, and a mismatched pair simply matches no
        ' row.
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_Date", RecVouchDate)
        SQLCmd.Parameters.AddWithValue("@Receipt_From", ReceiptFrom)
        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_Val", RecVouchVal)

        If Statment = vbNullString Then
            SQLCmd.Parameters.AddWithValue("@Statment", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@Statment", Statment)
        End If

        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_Type", RecVouchType)

        If BankNo = 0 Then
            SQLCmd.Parameters.AddWithValue("@Bank_No", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@Bank_No", BankNo)
        End If

        If BankBrchNo = 0 Then
            SQLCmd.Parameters.AddWithValue("@BankBrch_No", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@BankBrch_No", BankBrchNo)
        End If

        If CheckNo = vbNullString Then
            SQLCmd.Parameters.AddWithValue("@Check_No", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@Check_No", CheckNo)
        End If

        If CheckDate = Nothing Then
            SQLCmd.Parameters.AddWithValue("@Check_Date", DBNull.Value)
        Else
            SQLCmd.Parameters.AddWithValue("@Check_Date", CheckDate)
        End If

        SQLCmd.Parameters.AddWithValue("@Deposite", Deposite)
        SQLCmd.Parameters.AddWithValue("@FirstUser", FirstUser)
        SQLCmd.Parameters.AddWithValue("@Visibility", Visibility)
        SQLCmd.Parameters.AddWithValue("@ToPoint", ToPoint)
        If PosNo <> "" Then
            SQLCmd.Parameters.AddWithValue("@PosNo", PosNo)
        Else
            SQLCmd.Parameters.Add("@PosNo", SqlDbType.Int)
            SQLCmd.Parameters("@PosNo").Value = DBNull.Value
        End If
        If UserNo <> "" Then
            SQLCmd.Parameters.AddWithValue("@UserNo", UserNo)
        Else
            SQLCmd.Parameters.Add("@UserNo", SqlDbType.Int)
            SQLCmd.Parameters("@UserNo").Value = DBNull.Value
        End If

        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_ID", RecVouchID)
        Dim NewID As Integer
        SQLCmd.Parameters.AddWithValue("ReturnValue", NewID)
        SQLCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        SQLCmd.Parameters.AddWithValue("@IsPremiums", IsPremiums)
        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

            ' As in AddReceiptVoucher, the affected-row count from ExecuteNonQuery is thrown away.
            ' An update that matched no row and one that changed a row therefore give the caller
            ' the same result.
            NewID = SQLCmd.Parameters("ReturnValue").Value

        Catch ex As Exception
        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return NewID

    End Function

    ''' <summary>
    ''' Returns at most the row matching ID, company and branch. The result is empty if none
    ''' matches.
    ''' </summary>
    Public Shared Function getReceiptVoucherDataByID(ByVal RecVouchID, ByVal CompID, ByVal BranchID)
        ' The three parameters have no declared type, so each is an Object, and AddWithValue takes
        ' its SQL type from the runtime value. An ID passed as a String is sent as NVarChar, and
        ' the server converts it during the comparison.
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' The select list leaves out Receipt_Voucher_ID and IsPremium and renames the date to
        ' RecVouchDate. Callers must read the date under that alias and already hold the ID they
        ' asked for.
        SQLCmd.CommandText = "SELECT     Receipt_Voucher_Date AS RecVouchDate, 
                                     Receipt_From, Receipt_Voucher_Val, Statment, 
                                         Receipt_Voucher_Type, 
                                           Bank_No, BankBrch_No, Check_No, Check_Date, Deposite, FirstUser, Visibility,ToPoint,PosNo,UserNo ,CompID ,BranchID 
 FROM      Receipt_Vouchers   WHERE     (Receipt_Voucher_ID = @Receipt_Voucher_ID) and CompID = @CompID and BranchID = @BranchID "

        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_ID", RecVouchID)
        SQLDataAdap.SelectCommand = SQLCmd
        ' Fill opens and closes the connection itself. A query error here is not caught and
        ' reaches the caller.
        SQLDataAdap.Fill(Dt)
        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        ' With no As clause the function returns Object, and the DataTable reaches the caller
        ' through late binding.
        Return Dt
    End Function

    ''' <summary>
    ''' BranchID is compared with plain equality here, so -1 has no all-branches meaning and matches
    ''' only rows stored with BranchID -1. A year with no vouchers gives an empty table.
    ''' </summary>
    Public Shared Function getReceiptVoucherYear(ByVal v_Year As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' Distinct month numbers 1 to 12 that have vouchers in the year, ascending.
        SQLCmd.CommandText = "select DISTINCT month(Receipt_Voucher_Date)as monthReceipt from Receipt_Vouchers
where year(Receipt_Voucher_Date)=@Year  and CompID=@CompID and BranchID = @BranchID  order by month(Receipt_Voucher_Date) "

        ' The query compares year() of the stored datetime with v_Year, so a voucher's time part
        ' never affects which year it counts in.
        SQLCmd.Parameters.AddWithValue("@Year", v_Year)
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)

        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)
        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' The same style-105 conversion drops ReceiptDate's own time part. Passing a date at 14:00
    ''' therefore finds a voucher stored at 09:30 and one at 17:45 on that day alike. BranchID is
    ''' again compared by plain equality, without the -1 case.
    ''' </summary>
    Public Shared Function YearMonthDayReceipts(ByVal ReceiptDate As Date, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' Style 105 formats as dd-mm-yyyy, so comparing the texts matches every voucher on the
        ' same calendar day whatever its time.
        SQLCmd.CommandText = "SELECT  CONVERT(Varchar(12), Receipt_Voucher_Date, 105)as Receipt_Voucher_Date,
                     Receipt_Voucher_ID from Receipt_Vouchers  where  CONVERT(Varchar(12), Receipt_Voucher_Date, 105)= CONVERT(Varchar(12),@ReceiptDate, 105) and CompID=@CompID and BranchID = @BranchID
ORDER BY Receipt_Voucher_ID   "
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLCmd.Parameters.AddWithValue("@ReceiptDate", ReceiptDate)
        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)
        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' A v_month outside 1 to 12 matches nothing and returns an empty table, not an error. For
    ''' example, two vouchers on the same day at 09:00 and 15:00 give two rows with identical date
    ''' text, while two vouchers saved with exactly the same timestamp give one.
    ''' </summary>
    Public Shared Function MonthReceipts(ByVal v_Year As Integer, ByVal v_month As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' Grouping is by the full stored datetime, giving one row per distinct timestamp. Ordering
        ' by MAX of that timestamp keeps the dd-mm-yyyy text in date order rather than text order.
        ' The unnamed second column is named Column1 by the adapter.
        SQLCmd.CommandText = " Select  CONVERT(Varchar(12), Receipt_Voucher_Date, 105)As Receipt_Voucher_Date, 
                     MAX(Receipt_Voucher_Date) FROM Receipt_Vouchers   where Year(Receipt_Voucher_Date) = @Year And Month(Receipt_Voucher_Date) = @month  and CompID=@CompID and BranchID = @BranchID 
 GROUP BY Receipt_Voucher_Date ORDER BY MAX(Receipt_Voucher_Date)   "

        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLCmd.Parameters.AddWithValue("@Year", v_Year)
        SQLCmd.Parameters.AddWithValue("@month", v_month)
        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)

        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' No company or branch filter is applied, so customers of every company are listed. Whether a
    ''' name such as 'cash' in another letter case is also left out depends on the column's
    ''' collation.
    ''' </summary>
    Public Shared Function GetCustomers() As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' Customers named exactly Cash are left out.
        SQLCmd.CommandText = "Select     Cust_ID, Cust_Name
FROM      Customers  WHERE    (Cust_Name <> 'Cash')"
        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)
        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' CompID and BranchID are Object, so their SQL types come from whatever values are passed.
    ''' BranchID is matched with plain equality, so -1 has no all-branches meaning here.
    ''' </summary>
    Public Shared Function DtRecVouchByDate(ByVal CompID As Object, ByVal BranchID As Object) As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        Try
            ' The batch stores the distinct calendar days in #tbl, returns them as dd-mm-yyyy
            ' text, and drops the table. Only the middle SELECT yields a result set, and that is
            ' what Fill reads. Any error leaves the table empty.
            SQLCmd.CommandText = "SELECT DISTINCT  cast (Receipt_Voucher_Date  as date) as RecVouchDate
into #tbl FROM Receipt_Vouchers where CompID= @CompID and BranchID = @BranchID ORDER BY  RecVouchDate  asc " _
                    & " SELECT CONVERT(nvarchar(50),RecVouchDate ,105 ) as RecVouchDate from #tbl" _
                    & " DROP TABLE #tbl"
            SQLCmd.Parameters.AddWithValue("@CompID", CompID)
            SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
            SQLDataAdap.SelectCommand = SQLCmd
            SQLDataAdap.Fill(Dt)

        Catch ex As Exception

        End Try

        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' Only the voucher date is turned into dd-mm-yyyy text. Check_Date comes back as a datetime,
    ''' so the caller must handle the two columns differently. IsPremium, CompID and BranchID are
    ''' not in the result.
    ''' </summary>
    Public Shared Function GetAllRecVouchInfo(ByVal CompID As Object, ByVal BranchID As Object) As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        SQLCmd.CommandText = "SELECT     Receipt_Voucher_ID, CONVERT(Varchar(12), Receipt_Voucher_Date, 105) AS RecVouchDate,
 Receipt_From, Receipt_Voucher_Val, 
                        Statment, Receipt_Voucher_Type, 
                           Bank_No, BankBrch_No, Check_No, Check_Date, Deposite, FirstUser ,Visibility ,ToPoint,PosNo,UserNo
FROM      Receipt_Vouchers where  CompID= @CompID and BranchID = @BranchID 
 ORDER BY Receipt_Voucher_ID"

        ' Both values are Object, so their SQL types follow the runtime values, as in
        ' DtRecVouchByDate.
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)

        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' Every bank is listed with no filter and no ORDER BY, so the rows come in whatever order the
    ''' server returns them.
    ''' </summary>
    Public Shared Function GetBanksName() As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        SQLCmd.CommandText = "SELECT       Bank_ID, Bank_AName, Bank_EName 
FROM        Banks"
        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)

        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' Lists the branches of one bank. The result is empty if the bank has none or does not exist.
    ''' </summary>
    Public Shared Function GetBankBranchName(ByVal BankNo) As DataTable
        ' BankNo has no declared type, so its SQL type follows the runtime value. Because of the
        ' INNER JOIN, a branch row is returned only if a Banks row with the same ID exists.
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        SQLCmd.CommandText = "SELECT     BankBranches.Bank_Branch_ID, BankBranches.Bank_Branch_EName,
 BankBranches.Bank_Branch_AName 
FROM         BankBranches INNER JOIN 
                      Banks ON BankBranches.Bank_No = Banks.Bank_ID
WHERE   Banks.Bank_ID=@BankID "
        SQLCmd.Parameters.AddWithValue("@BankID", BankNo)
        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)

        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return Dt
    End Function

    Public Shared Function GetCustomerNameByID() As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' This returns every customer name. A failure shows a message box and returns an empty
        ' table.
        SQLCmd.CommandText = "SELECT     Cust_Name
FROM         Customers  "

        SQLDataAdap.SelectCommand = SQLCmd
        ' Fill runs before the Try, so an error in the query propagates to the caller from here.
        ' Only an error in the second execution below reaches the message box.
        SQLDataAdap.Fill(Dt)
        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try
        Return Dt
    End Function

    ''' <summary>
    ''' There is no filter and no ORDER BY, so every voucher of every company and branch gives one
    ''' row. For example, a voucher on day 7 of month 3 gives text starting with 03-07-, month
    ''' first.
    ''' </summary>
    Public Shared Function getrecvoucherDate() As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' Style 110 gives mm-dd-yyyy, with one row per voucher and duplicates kept.
        SQLCmd.CommandText = "SELECT    CONVERT(Varchar(12), Receipt_Voucher_Date, 110) AS RecVouchDate  
 FROM   Receipt_Vouchers   "

        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)
        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try
        Return Dt
    End Function

    ''' <summary>
    ''' Unlike most readers in this class, Fill sits inside the Try here. A query error therefore
    ''' shows a message box, and the table comes back empty. No date, company or branch filter is
    ''' applied.
    ''' </summary>
    Public Shared Function getRecVouchInfoByDate() As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        Try
            SQLCmd.Connection = SQLCon
            ' The value is negated before concatenation, so the minus sign separates the two
            ' parts. For example, ID 15 with a whole value of 250 gives 15-250.
            SQLCmd.CommandText = " SELECT     { fn CONCAT(CONVERT(NVARCHAR(MAX), Receipt_Voucher_ID), CONVERT(nvarchar(MAX), + (- (+ Receipt_Voucher_Val)))) } AS Data 
 FROM Receipt_Vouchers  "
            ' A negative stored value loses the separator, because negating it removes the minus
            ' sign. ID 15 with a value of -40 gives text starting with 1540.
            SQLDataAdap.SelectCommand = SQLCmd
            SQLDataAdap.Fill(Dt)
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try
        Return Dt
    End Function

    ''' <summary>
    ''' CustName is an untyped Object that is concatenated into the pattern, so a number passed in
    ''' is turned into its text first. The search covers every company's customers and follows the
    ''' column's collation for letter case.
    ''' </summary>
    Public Shared Function getCustNameByLetters(ByVal CustName) As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        SQLCmd.CommandText = "SELECT     Cust_Name AS CustomerName 
 FROM     Customers  WHERE     (Cust_Name LIKE @Cust_Name)"

        ' The text is wrapped in % so names containing it anywhere match. %, _ and [ typed by the
        ' user act as patterns. Nothing gives %%, which matches every name.
        SQLCmd.Parameters.AddWithValue("@Cust_Name", "%" & CustName & "%")
        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)
        Try
            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try
        Return Dt
    End Function

    ''' <summary>
    ''' The count runs over the whole table, with no company or branch, while
    ''' SelectLastSrl_ReceiptVouch finds the highest ID inside one company and branch. An ID that is
    ''' free in one branch can therefore still count as taken here.
    ''' </summary>
    Public Shared Function checkRecVouchExistance(ByVal RecVochID As Integer) As Boolean
        Dim FoundBefore As Boolean
        Dim sqlCMD As New SqlCommand
        Dim sqlCon As New SqlConnection(ConStr)
        sqlCMD.CommandText = "SELECT     COUNT(Receipt_Voucher_ID) AS CountRecVouchID" _
                            & " FROM   Receipt_Vouchers WHERE (Receipt_Voucher_ID = @Receipt_Voucher_ID)"

        sqlCMD.Connection = sqlCon
        ' RecVochID is typed Integer, so the parameter always goes as Int.
        sqlCMD.Parameters.AddWithValue("@Receipt_Voucher_ID", RecVochID)
        FoundBefore = False

        Try
            sqlCon.Open()
            ' ExecuteScalar is sent twice, once for the DBNull test and once for the comparison.
            ' Each call of this method therefore makes two round trips that return the same count.
            If Not IsDBNull(sqlCMD.ExecuteScalar()) Then
                ' True means COUNT returned 0, that is, no voucher has this ID in any company or
                ' branch. COUNT never yields NULL, so the outer check always passes. On an
                ' exception a message box is shown and False is returned.
                If sqlCMD.ExecuteScalar() = 0 Then
                    FoundBefore = True
                Else
                    FoundBefore = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If sqlCon.State = ConnectionState.Open Then
                sqlCon.Close()
            End If
        End Try
        Return FoundBefore
    End Function

    ''' <summary>
    ''' cust is ByRef but is never assigned, so the caller's variable is left as it was. Its type is
    ''' Object, so the parameter's SQL type follows the runtime value. Cust_ID is checked across all
    ''' companies and branches.
    ''' </summary>
    Public Shared Function checkCustomerExistance(ByRef cust) As Boolean
        Dim FoundBefore As Boolean
        Dim sqlCMD As New SqlCommand
        Dim sqlCon As New SqlConnection(ConStr)
        sqlCMD.CommandText = "SELECT     COUNT(Cust_ID) AS CustExiste" _
                            & " FROM   Customers WHERE (Cust_ID = @Cust_ID)"
        sqlCMD.Parameters.AddWithValue("@Cust_ID", cust)
        sqlCMD.Connection = sqlCon
        FoundBefore = False

        Try
            sqlCon.Open()
            ' When cust is Nothing (0 for a number, empty for a string), True is returned without
            ' querying. Otherwise True means no customer has that ID. The connection is closed
            ' here before returning, and Finally also handles it.
            If cust = Nothing Then
                FoundBefore = True
                If sqlCon.State = ConnectionState.Open Then
                    sqlCon.Close()
                End If
                Return FoundBefore
            End If

            If Not IsDBNull(sqlCMD.ExecuteScalar()) Then
                ' COUNT of 0 gives True and any match gives False, the same convention as
                ' checkRecVouchExistance.
                If sqlCMD.ExecuteScalar() = 0 Then
                    FoundBefore = True
                Else
                    FoundBefore = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If sqlCon.State = ConnectionState.Open Then
                sqlCon.Close()
            End If
        End Try
        Return FoundBefore
    End Function

    ''' <summary>
    ''' AddReceiptVoucher takes the ID from its caller, and this method reports the highest ID
    ''' already used in a given company and branch. BranchID is matched by equality, so -1 has no
    ''' all-branches meaning here.
    ''' </summary>
    Public Shared Function SelectLastSrl_ReceiptVouch(ByVal CompID As Object, ByVal BranchID As Object) As Integer
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        SQLCmd.Connection = SQLCon
        SQLCmd.CommandText = "SELECT     MAX(Receipt_Voucher_ID) AS MaxRecVouchID" _
                              & " FROM         Receipt_Vouchers where CompID=@CompID and BranchID =@BranchID "
        ' CompID and BranchID are Object, so a value of an unexpected kind is converted by the
        ' server, not rejected here.
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            SQLCon.Open()
            ' MAX over no rows gives NULL, and CInt of DBNull throws. The Catch swallows that, and
            ' the function ends with the Integer default 0. An empty company/branch therefore
            ' reports 0, and a highest ID of 41 reports 41.
            Return CInt(SQLCmd.ExecuteScalar)
        Catch ex As Exception
        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' This calls SP_AddNew_ReceiptVoucher and returns the procedure's RETURN value. Values are
    ''' passed as given, with no null mapping. On failure it returns 0.
    ''' </summary>
    Public Shared Function AddReceiptVoucher(ByVal RecVouchID As Integer,
                                             ByVal RecVouchDate As Date,
                                             ByVal ReceiptFrom As Integer,
                                             ByVal RecVouchVal As Double,
                                             ByVal Statment As String,
                                             ByVal RecVouchType As Integer,
                                             ByVal BankNo As Integer,
                                             ByVal CheckNo As String,
                                             ByVal CheckDate As Date)

        ' This overload is chosen by its nine parameters, against the nineteen of the first. A
        ' Nothing Statment or CheckNo leaves the parameter's Value null, which SqlClient treats as
        ' not supplied, so the procedure's default applies or the call fails. An unset CheckDate,
        ' in year 1, is below the datetime range and fails on execution, and the empty Catch then
        ' gives 0.
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand

        SQLCmd.Connection = SQLCon
        ' With StoredProcedure, CommandText is taken as a procedure name. SqlClient passes the
        ' parameters below by name, so each must match a parameter the procedure declares.
        SQLCmd.CommandType = CommandType.StoredProcedure

        SQLCmd.CommandText = "SP_AddNew_ReceiptVoucher"

        SQLCmd.Parameters.AddWithValue("@RecVouchID", RecVouchID)
        SQLCmd.Parameters.AddWithValue("@RecVouchDate", RecVouchDate)
        SQLCmd.Parameters.AddWithValue("@ReceiptFrom", ReceiptFrom)
        SQLCmd.Parameters.AddWithValue("@RecVouchVal", RecVouchVal)
        SQLCmd.Parameters.AddWithValue("@Statment", Statment)
        SQLCmd.Parameters.AddWithValue("@RecVouchType", RecVouchType)
        SQLCmd.Parameters.AddWithValue("@BankNo", BankNo)
        SQLCmd.Parameters.AddWithValue("@CheckNo", CheckNo)
        SQLCmd.Parameters.AddWithValue("@CheckDate", CheckDate)

        Dim NewID As Integer

        SQLCmd.Parameters.AddWithValue("ReturnValue", NewID)
        SQLCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try

            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

            NewID = SQLCmd.Parameters("ReturnValue").Value

        Catch ex As Exception
        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

        Return NewID
    End Function

    ''' <summary>
    ''' This returns the RETURN value of SP_Update_ReceiptVoucher. On failure it falls through and
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function UpdateReceiptVoucher(ByVal RecVouchID As Integer,
                                                ByVal RecVouchDate As Date,
                                                ByVal ReceiptFrom As Integer,
                                                ByVal RecVouchVal As Double,
                                                ByVal Statment As String,
                                                ByVal RecVouchType As Integer,
                                                ByVal BankNo As Integer,
                                                ByVal CheckNo As String,
                                                ByVal CheckDate As Date,
                                                ByVal ToPoint As Boolean,
                                                ByVal PosNo As String)


        ' Unlike ModifyUser, text, bank and date values are passed exactly as given. Only an empty
        ' PosNo is turned into a typed NULL, and a BankNo of 0 is sent as 0.
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand

        SQLCmd.Connection = SQLCon
        SQLCmd.CommandType = CommandType.StoredProcedure

        SQLCmd.CommandText = "SP_Update_ReceiptVoucher"
        SQLCmd.Parameters.AddWithValue("@ReceiptVoucherID", RecVouchID)
        SQLCmd.Parameters.AddWithValue("@ReceiptVoucherDate", RecVouchDate)
        SQLCmd.Parameters.AddWithValue("@ReceiptFrom", ReceiptFrom)
        SQLCmd.Parameters.AddWithValue("@ReceiptVoucherVal", RecVouchVal)
        ' This name lacks the @ prefix. SqlClient adds it when it builds the call, so the
        ' parameter binds to @Statment like the others.
        SQLCmd.Parameters.AddWithValue("Statment", Statment)
        SQLCmd.Parameters.AddWithValue("@ReceiptVoucherType", RecVouchType)
        SQLCmd.Parameters.AddWithValue("@BankNo", BankNo)
        SQLCmd.Parameters.AddWithValue("@CheckNo", CheckNo)
        SQLCmd.Parameters.AddWithValue("@CheckDate", CheckDate)
        SQLCmd.Parameters.AddWithValue("@ToPoint", ToPoint)
        ' An empty or Nothing PosNo becomes a NULL typed as Int, the same as on the insert and
        ' ModifyUser paths.
        If PosNo <> "" Then
            SQLCmd.Parameters.AddWithValue("@PosNo", PosNo)
        Else
            SQLCmd.Parameters.Add("@PosNo", SqlDbType.Int)
            SQLCmd.Parameters("@PosNo").Value = DBNull.Value
        End If

        Dim NewID As Integer

        SQLCmd.Parameters.AddWithValue("ReturnValue", NewID)
        SQLCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try

            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()

            NewID = SQLCmd.Parameters("ReturnValue").Value
            ' Finally still closes the connection after this Return has taken its value.
            Return NewID

        Catch ex As Exception
        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Errors are swallowed, and the function always returns Nothing.
    ''' </summary>
    Public Shared Function DeleteReceiptVoucher(ByVal RecVouchID As Integer)

        ' Only the ID is sent, with no company or branch, so which rows the procedure removes is
        ' decided on the server. ExecuteNonQuery's row count is discarded.
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand

        SQLCmd.Connection = SQLCon
        SQLCmd.CommandType = CommandType.StoredProcedure

        SQLCmd.CommandText = "SP_Delete_ReceiptVoucher"

        SQLCmd.Parameters.AddWithValue("@ReceiptVoucherID", RecVouchID)
        Try

            SQLCon.Open()
            SQLCmd.ExecuteNonQuery()


        Catch ex As Exception

        Finally
            If SQLCon.State = ConnectionState.Open Then
                SQLCon.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' The DataSet receives one table per result set the procedure returns. Errors reach the
    ''' caller.
    ''' </summary>
    Public Shared Function SelectAll_ReceiptVouchInformations() As DataSet

        ' No Open or Close is written here. Fill opens the closed connection and closes it again
        ' when it finishes. The tables are named Table, Table1 and so on, in the order the result
        ' sets arrive.
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim ObjDataSet As New DataSet
        Dim sda As New SqlDataAdapter


        SQLCmd.Connection = SQLCon
        SQLCmd.CommandType = CommandType.StoredProcedure
        SQLCmd.CommandText = "SP_SelectAll_ReceiptVoucherInformations"

        sda.SelectCommand = SQLCmd

        sda.Fill(ObjDataSet)

        Return ObjDataSet

    End Function

    ''' <summary>
    ''' The connection handling is the same as in SelectAll_ReceiptVouchInformations. The single ID
    ''' is the only input, with no company or branch.
    ''' </summary>
    Public Shared Function SelectReceiptVouchInformations_ByID(ByVal RecVouchID As Integer) As DataSet

        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim ObjDataSet As New DataSet
        Dim sda As New SqlDataAdapter


        SQLCmd.Connection = SQLCon
        SQLCmd.CommandType = CommandType.StoredProcedure
        SQLCmd.CommandText = "SP_Select_ReceiptVoucherInformations_ByID"

        SQLCmd.Parameters.AddWithValue("@ReceiptVoucherID", RecVouchID)

        sda.SelectCommand = SQLCmd

        sda.Fill(ObjDataSet)

        Return ObjDataSet

    End Function

    ''' <summary>
    ''' IsDetails matters only when ShowAllCustomers is False. DISTINCT works on name and ID
    ''' together, so two customers sharing a name still give two rows. None of the three queries
    ''' filters by company or branch.
    ''' </summary>
    Public Shared Function ReturnCustomerName(ByVal ShowAllCustomers As Boolean,
                                              Optional ByVal IsDetails As Boolean = True)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' With ShowAllCustomers True, every customer except Cust_ID 1 is listed. Otherwise the
        ' list holds only customers with invoices of payment_type_No 7, and DISTINCT collapses one
        ' row per invoice.
        If ShowAllCustomers = False Then
            If IsDetails = True Then
                SQLCmd.CommandText = "SELECT     DISTINCT Customers.Cust_Name, Customers.Cust_ID FROM Customers INNER JOIN MasterInvoice ON Customers.Cust_ID = MasterInvoice.Customer_No
WHERE  MasterInvoice.payment_type_No = 7"
            Else
                ' This variant further requires a Tbl_SlavePremium row for the customer with
                ' Payback = 0.
                SQLCmd.CommandText = "SELECT DISTINCT Customers.Cust_Name, Customers.Cust_ID FROM  Tbl_SlavePremium INNER JOIN
Customers INNER JOIN MasterInvoice ON Customers.Cust_ID =MasterInvoice.Customer_No ON Tbl_SlavePremium.MasterID =Customers.Cust_ID
WHERE(MasterInvoice.payment_type_No = 7) And (Tbl_SlavePremium.Payback = 0)"
            End If
        Else
            ' Cust_ID 1 is left out only of this full list. With ShowAllCustomers False, that
            ' customer can still appear if it has qualifying invoices.
            SQLCmd.CommandText = "SELECT     Customers.Cust_Name, Customers.Cust_ID FROM Customers where Customers.Cust_ID  <> 1  "


        End If
        ' No Try is used here, so query errors reach the caller. The objects are disposed only
        ' after a successful Fill.
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' Customers and Users are joined on company and branch as well as ID, so an invoice whose
    ''' customer or cashier has no row in the same company and branch is dropped. The returns
    ''' subquery matches by invoice number, branch and customer, not company.
    ''' </summary>
    Public Shared Function ReturnCreditInformation(ByVal Driver As Integer, ByVal SDate As DateTime, ByVal EDate As DateTime, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' Payment_Value is Paid_Value minus the invoice's returned lines, each worth
        ' (1+Tax_Per)*Sell_Price*Qty*(1-Discount_Per). For example, price 10, qty 3, tax 0.15 and
        ' discount 0.1 give 31.05, so an invoice of 100 shows 68.95. PointValue is not subtracted
        ' here. BranchID -1 means all branches of the company.
        SQLCmd.CommandText = " SELECT MasterInvoice_1.Invoice_No,MasterInvoice_1.Sell_Date AS Date, CONVERT(nvarchar(15), MasterInvoice_1.Sell_Time, 8) AS Time, 
                   Customers.Cust_Name, MasterInvoice_1.Paid_Value  - ISNULL 
                           ((SELECT     SUM(((1 + SlaveReturnsProduct.Tax_Per) * SlaveReturnsProduct.Sell_Price * SlaveReturnsProduct.Qty) * (1 - SlaveReturnsProduct.Discount_Per)) 
                                                    AS Payment_Value 
                           FROM SlaveReturnsProduct 
                                   INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND 
                                    SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No 
                                   INNER JOIN MasterInvoice ON MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No AND 
                                    MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No   and MasterReturnsProduct.Branch_No =MasterInvoice.Branch_No 
                           WHERE      (MasterReturnsProduct.CustomerNo = MasterInvoice_1.Customer_No) AND (MasterInvoice_1.Invoice_No = MasterInvoice.Invoice_No)), 0) 
                   AS Payment_Value, Users.User_Full_Name AS Cashier , MasterInvoice_1.payment_type_No 
                   FROM         MasterInvoice AS MasterInvoice_1 
                                   INNER JOIN Customers ON MasterInvoice_1.Customer_No = Customers.Cust_ID and MasterInvoice_1.Company_No = Customers.CompID and MasterInvoice_1.Branch_No= Customers.BranchID 
                                   INNER JOIN Users ON MasterInvoice_1.Cashier_No = Users.Users_ID AND MasterInvoice_1.Cashier_No = Users.Users_ID   and MasterInvoice_1.Company_No = Users.CompID and MasterInvoice_1.Branch_No= Users.BranchID  
                   WHERE (MasterInvoice_1.payment_type_No = 7) AND (MasterInvoice_1.Sell_Date >= @SDate) 
                                   AND (MasterInvoice_1.Sell_Date <= @EDate) and  MasterInvoice_1.Company_No = @CompID and (MasterInvoice_1.Branch_No = @BranchID  or @BranchID  = -1 )"
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' SDate & " 00:00" turns the date into text in the current culture and parses it back. It
        ' expects a date with no time part. EDate gets 23:59, so a sale at 23:59:30 on the last
        ' day is outside the range.
        SQLCmd.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
        SQLCmd.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59"))
        ' Driver -1 leaves all customers in. Otherwise the filter is on the customer ID despite
        ' the @UserID name.
        If Driver <> -1 Then
            ' The filter is appended after the last condition of the WHERE, and its leading space
            ' keeps the words apart. Any further filter appended later must also begin with a
            ' space and AND.
            SQLCmd.CommandText &= " AND (Customers.Cust_ID = @UserID) "


            ' The parameter is added only on this path, which is the only path whose text contains
            ' @UserID.
            SQLCmd.Parameters.AddWithValue("@UserID", Driver)
        End If
        ' CommandTimeout is in seconds, so this query may run for 222 seconds before SqlClient
        ' stops it. The resulting timeout error reaches the caller, since this method has no Try.
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        ' Fill opens and closes the connection itself. An exception here leaves the three Dispose
        ' calls below unreached.
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' Unlike ReturnCreditInformation, Paid also subtracts PointValue, Customers is matched on
    ''' company but not branch, and Users is not joined. The returns subquery carries the same
    ''' company and branch filter. DISTINCT over the full row collapses rows only when every column,
    ''' Invoice_No and Branch_No included, is equal.
    ''' </summary>
    Public Shared Function ReturnCreditInformationprint(ByVal Driver As Integer, ByVal SDate As DateTime, ByVal EDate As DateTime, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' Recepi is the customer's visible receipt total in the date range, repeated on every
        ' invoice row of that customer. Paid is each invoice's Paid_Value minus PointValue minus
        ' its returned amount.
        SQLCmd.CommandText = "  SELECT DISTINCT (SELECT ISNULL(SUM(CASE WHEN visibility = 0 THEN 0 ELSE  Receipt_Voucher_Val END), 0) AS Expr1
  FROM  Receipt_Vouchers 

   WHERE  Receipt_Vouchers.CompID = @CompID and (Receipt_Vouchers.BranchID = @BranchID or @BranchID = -1) and (Receipt_Voucher_Date >= @SDate) 
            AND (Receipt_Voucher_Date <= @EDate) 
            AND (Receipt_From = MasterInvoice_1.Customer_No)) AS Recepi, 
   MasterInvoice_1.Paid_Value - MasterInvoice_1.PointValue - ISNULL
  ((SELECT     SUM(((1 + SlaveReturnsProduct.Tax_Per) * SlaveReturnsProduct.Sell_Price * SlaveReturnsProduct.Qty) * (1 - 
   SlaveReturnsProduct.Discount_Per))
  AS Payment_Value 

   FROM SlaveReturnsProduct 
            INNER JOIN MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND 
    SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = 
    MasterReturnsProduct.Branch_No 
            INNER JOIN    
 MasterInvoice ON MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No AND 
    MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No
   WHERE   MasterReturnsProduct.Company_No=@CompID and (MasterReturnsProduct.Branch_No = @BranchID or @BranchID =-1) and  (MasterReturnsProduct.CustomerNo = MasterInvoice_1.Customer_No) AND (MasterInvoice_1.Invoice_No = MasterInvoice.Invoice_No)), 0) AS Paid, MasterInvoice_1.Invoice_No, MasterInvoice_1.Branch_No, 
   Customers_1.Cust_Name, Company_Informations_1.Comp_AName, Company_Informations_1.Comp_EName, Company_Informations_1.Comp_Address
   FROM         MasterInvoice AS MasterInvoice_1 
            INNER JOIN  
 Customers AS Customers_1 ON MasterInvoice_1.Customer_No = Customers_1.Cust_ID and MasterInvoice_1.Company_No=Customers_1.CompID  
            INNER JOIN  
 Company_Informations AS Company_Informations_1 ON MasterInvoice_1.Company_No = Company_Informations_1.Comp_ID
   WHERE (MasterInvoice_1.payment_type_No = 7) AND (MasterInvoice_1.Sell_Date >= @SDate)
AND (MasterInvoice_1.Sell_Date <= @EDate) and MasterInvoice_1.Company_No=@CompID and (MasterInvoice_1.Branch_No =@BranchID or @BranchID  =-1 )  "
        ' Because Recepi repeats on every invoice row, a customer with invoices of 100 and 60 and
        ' receipts of 80 in the range yields two rows. Both have Recepi 80, and Paid is 100 and 60
        ' before points and returns. Recepi must be read once per customer, not summed over the
        ' rows.
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLCmd.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
        SQLCmd.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59"))
        If Driver <> -1 Then
            ' Driver -1 means all customers. Any other value restricts the rows to that Cust_ID.
            SQLCmd.CommandText &= " AND (Customers_1.Cust_ID = @UserID) "


            SQLCmd.Parameters.AddWithValue("@UserID", Driver)
        End If
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    Public Shared Function ReturnCustomerCreditInformationprint(ByVal CustomerNo As Integer,
                                            ByVal SDate As DateTime,
                                            ByVal EDate As DateTime,
                                            ByVal CompID As Integer,
                                            ByVal BranchID As Integer)


        ' Any failure, including a bad connection string or a query error, is caught and the
        ' function returns Nothing instead of a table.
        Try

            ' Creating the connection inside the Try means that even a malformed ConStr ends as a
            ' Nothing result rather than an exception.
            Dim SQLCon As New SqlConnection(ConStr)
            Dim SQLCmd As New SqlCommand
            Dim SQLAdap As New SqlDataAdapter
            SQLCmd.Connection = SQLCon

            ' The invoice half is vType 1 and the receipt half is vType 2. Receipts appear under
            ' the first half's column names: the voucher ID under Invoice_No, the voucher date
            ' under Sell_Date, and the amount under Paid_Value. Hidden receipts (Visibility 0)
            ' contribute 0.
            SQLCmd.CommandText = "  SELECT 1 AS vType, MasterInvoice.Invoice_No, MasterInvoice.Sell_Date, Customers.Cust_Name AS CustomerName, 
    MasterInvoice.Paid_Value - MasterInvoice.PointValue - convert(varchar,convert(decimal(8,2), { fn IFNULL 
    ((SELECT     SUM(((1 + SlaveReturnsProduct.Tax_Per) * SlaveReturnsProduct.Sell_Price * SlaveReturnsProduct.Qty) * (1 - SlaveReturnsProduct.Discount_Per)) 
    AS Payment_Value 
   FROM SlaveReturnsProduct   INNER JOIN   MasterReturnsProduct On SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No And 
    SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No And SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No  
   WHERE  MasterReturnsProduct.Company_No =@CompID and MasterReturnsProduct.Branch_No =MasterInvoice.Branch_No  and 
 (MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No)), 0) })) As Paid_Value  
  FROM MasterInvoice 
  INNER JOIN  
 Customers On MasterInvoice.Customer_No = Customers.Cust_ID and  MasterInvoice.Company_No =Customers.CompID and MasterInvoice.Branch_No =Customers.BranchID 
   WHERE     (MasterInvoice.payment_type_No = 7) And (MasterInvoice.Sell_Date >= @SDate) And (MasterInvoice.Sell_Date <= @EDate) And 
    (MasterInvoice.Customer_No = @CustomerNo) and  MasterInvoice.Company_No =@CompID and (MasterInvoice.Branch_No =@BranchID or @BranchID  =-1 )   
 UNION ALL   
 Select     2 As vType, Receipt_Vouchers.Receipt_Voucher_ID, Receipt_Vouchers.Receipt_Voucher_Date, Customers_1.Cust_Name As CustomerName, 
  Case When Receipt_Vouchers.Visibility =0 Then 0 Else Receipt_Vouchers.Receipt_Voucher_Val End As  
 Receipt_Voucher_Val 
 FROM         Receipt_Vouchers 
INNER JOIN   
 Customers As Customers_1 On Receipt_Vouchers.Receipt_From = Customers_1.Cust_ID and  Receipt_Vouchers.CompID=Customers_1.CompID and Receipt_Vouchers.BranchID =Customers_1.BranchID 
  
 WHERE   Receipt_Vouchers.CompID =@CompID and (Receipt_Vouchers.BranchID =@BranchID or @BranchID  =-1 ) and  (Receipt_Vouchers.Receipt_Voucher_Date >= @SDate)
And (Receipt_Vouchers.Receipt_Voucher_Date <= @EDate) And 
            (Receipt_Vouchers.Receipt_From = @CustomerNo) "

            ' The returned amount is rounded to decimal(8,2), turned into text and converted back
            ' for the subtraction. For example, 31.054 becomes 31.05. decimal(8,2) holds at most
            ' 999999.99, so a larger returned total raises an overflow that the Catch turns into
            ' Nothing. Returns here are matched by invoice number and branch only, not by
            ' customer.
            SQLCmd.Parameters.AddWithValue("@CompID", CompID)
            SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
            SQLCmd.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
            SQLCmd.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59"))
            SQLCmd.Parameters.AddWithValue("@CustomerNo", CustomerNo)
            SQLCmd.CommandTimeout = 222

            SQLAdap.SelectCommand = SQLCmd
            Dim DTAddMaster As New DataTable
            SQLAdap.Fill(DTAddMaster)
            SQLCmd.Dispose()
            SQLCon.Dispose()
            SQLAdap.Dispose()
            Return DTAddMaster
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' FromDate and ToDate arrive as text and are parsed by CDate in the current culture. Text that
    ''' does not parse throws InvalidCastException, and the empty Catch turns that into a Nothing
    ''' result.
    ''' </summary>
    Public Shared Function ReturnReceiptInformation(ByVal Customer As Integer,
                                                    ByVal FromDate As String,
                                                    ByVal ToDate As String,
                                                    ByVal CompID As Integer,
                                                    ByVal BranchID As Integer)
        Try

            Dim SQLCon As New SqlConnection(ConStr)
            Dim SQLCmd As New SqlCommand
            Dim SQLAdap As New SqlDataAdapter
            SQLCmd.Connection = SQLCon
            Dim CMD As String
            ' 'True' and 'False' convert to bit 1 and 0, so this keeps vouchers that are not
            ' premium or have no IsPremium value. Hidden vouchers are listed with a value of 0.
            ' The LEFT JOINs keep vouchers with no matching user, customer or payment type.
            CMD = "SELECT Receipt_Vouchers.Receipt_Voucher_ID, 
                     Receipt_Vouchers.Receipt_Voucher_Date AS ReceiptDate,
                       CASE WHEN Receipt_Vouchers.Visibility = 0 THEN 0 else 
                        Receipt_Vouchers.Receipt_Voucher_Val END AS Receipt_Voucher_Val ,
                        Receipt_Vouchers.Statment, CONVERT(varchar(20), Receipt_Vouchers.Check_Date, 103) AS CheckDate, 
                      Receipt_Vouchers.Deposite, Receipt_Vouchers.FirstUser, Users.User_Full_Name, 
                      Customers.Cust_Name, PaymentsTypes.EDesc
                      FROM         Receipt_Vouchers 
                     LEFT JOIN  Users ON Users.Users_ID = Receipt_Vouchers.CashierID and Receipt_Vouchers.CompID=Users.CompID and Receipt_Vouchers.BranchID=Users.BranchID
                     LEFT JOIN  Customers ON Receipt_Vouchers.Receipt_From = Customers.Cust_ID  and Receipt_Vouchers.CompID=Customers.CompID  
                     LEFT JOIN  PaymentsTypes ON PaymentsTypes.Pymnt_Type_ID = Receipt_Vouchers.Receipt_Voucher_Type 
                     WHERE (Receipt_Vouchers. IsPremium <> 'True' or 
                     Receipt_Vouchers. IsPremium  is null or Receipt_Vouchers. IsPremium = 'False') 
                     AND Receipt_Vouchers.Receipt_Voucher_Date Between @FromDate
                     AND @ToDate  and Receipt_Vouchers.CompID=@CompID  and (Receipt_Vouchers.BranchID = @BranchID or @BranchID  =-1 ) "

            ' The same CompID limits the vouchers and both the Users and Customers joins, while
            ' BranchID limits the vouchers and the Users join only.
            SQLCmd.Parameters.AddWithValue("@CompID", CompID)
            SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
            ' CDate parses the text in the current culture, and .Date sets midnight. ToDate runs to
            ' the end of its day, so a voucher stored at 15:00 on ToDate is listed.
            SQLCmd.Parameters.AddWithValue("@FromDate", CDate(FromDate).Date)
            ' AddSeconds(-1) gives 23:59:59 on ToDate. A datetime stored later within that last
            ' second, such as 23:59:59.500, still falls outside the range.
            SQLCmd.Parameters.AddWithValue("@ToDate", CDate(ToDate).Date.AddDays(1).AddSeconds(-1))
            ' Customer -1 means all customers.
            If Customer <> -1 Then
                ' CMD ends with a space after its last condition. That space keeps this appended
                ' AND separate, because the added text has no leading space of its own.
                CMD &= "AND (Receipt_Vouchers.Receipt_From = @Customer)"
                SQLCmd.Parameters.AddWithValue("@Customer", Customer)
            End If

            SQLCmd.CommandText = CMD
            SQLCmd.CommandTimeout = 222

            SQLAdap.SelectCommand = SQLCmd
            Dim DTAddMaster As New DataTable
            SQLAdap.Fill(DTAddMaster)
            SQLCmd.Dispose()
            SQLCon.Dispose()
            SQLAdap.Dispose()
            Return DTAddMaster
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Unlike ReturnReceiptInformation, ToDate here is only truncated to midnight, so a premium
    ''' voucher at 10:00 on ToDate is not listed. The joins use IDs alone, so a Users or Customers
    ''' ID present in several companies gives the voucher once per matching row.
    ''' </summary>
    Public Shared Function ReturnReceiptInformationIsPremium(ByVal Customer As Integer,
                                                    ByVal FromDate As String,
                                                    ByVal ToDate As String)
        Try

            Dim SQLCon As New SqlConnection(ConStr)
            Dim SQLCmd As New SqlCommand
            Dim SQLAdap As New SqlDataAdapter
            SQLCmd.Connection = SQLCon
            ' Customer 0 is treated the same as -1, meaning all customers.
            If Customer = 0 Or IsNothing(Customer) Then
                Customer = -1
            End If
            Dim CMD As String
            ' Only vouchers with IsPremium true are listed, across all companies and branches.
            ' Hidden vouchers show a value of 0.
            CMD = "SELECT     Receipt_Vouchers.Receipt_Voucher_ID, CONVERT(varchar(20), Receipt_Vouchers.Receipt_Voucher_Date, 103) AS ReceiptDate, 
                      CASE WHEN Receipt_Vouchers.Visibility = 0 THEN 0 else 
                        Receipt_Vouchers.Receipt_Voucher_Val END AS Receipt_Voucher_Val ,
                        Receipt_Vouchers.Statment, CONVERT(varchar(20), Receipt_Vouchers.Check_Date, 103) AS CheckDate, 
                      Receipt_Vouchers.Deposite, Receipt_Vouchers.FirstUser, Users.User_Full_Name, 
                      Customers.Cust_Name, PaymentsTypes.EDesc,Customers.Cust_ID
FROM         Receipt_Vouchers LEFT JOIN 
                      Users ON Users.Users_ID = Receipt_Vouchers.CashierID LEFT JOIN 
                      Customers ON Receipt_Vouchers.Receipt_From = Customers.Cust_ID LEFT JOIN 
                      PaymentsTypes ON PaymentsTypes.Pymnt_Type_ID = Receipt_Vouchers.Receipt_Voucher_Type
WHERE Receipt_Vouchers. IsPremium = 'True' 
 AND Receipt_Vouchers.Receipt_Voucher_Date Between @FromDate AND @ToDate "
            ' The two bounds are both at midnight. For example, the same text for FromDate and
            ' ToDate lists only vouchers stored at exactly midnight on that day.
            SQLCmd.Parameters.AddWithValue("@FromDate", CDate(FromDate).Date)
            SQLCmd.Parameters.AddWithValue("@ToDate", CDate(ToDate).Date)

            If Customer <> -1 Then
                CMD &= "AND (Receipt_Vouchers.Receipt_From = @Customer)"
                SQLCmd.Parameters.AddWithValue("@Customer", Customer)
            End If

            ' ORDER BY is appended last. Any further filter has to be added before this line, or
            ' the statement stops being valid SQL.
            CMD &= " order by Customers.Cust_Name "

            SQLCmd.CommandText = CMD
            SQLCmd.CommandTimeout = 222

            SQLAdap.SelectCommand = SQLCmd
            Dim DTAddMaster As New DataTable
            SQLAdap.Fill(DTAddMaster)
            SQLCmd.Dispose()
            SQLCon.Dispose()
            SQLAdap.Dispose()
            Return DTAddMaster
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' This sums the raw Paid_Value of payment_type_No 7 invoices, with no company or branch
    ''' filter. Unlike the per-invoice reports above, returns and PointValue are not deducted.
    ''' </summary>
    Public Shared Function ReturnTotalPayment(ByVal Driver As Integer, ByVal SDate As DateTime, ByVal EDate As DateTime)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' SUM over no matching invoices yields one row holding NULL, not an empty table.
        SQLCmd.CommandText = "SELECT SUM(Paid_Value) AS Paid_Value FROM MasterInvoice WHERE  (Sell_Date >= @SDate) AND (Sell_Date <= @EDate) AND (payment_type_No = 7)"
        SQLCmd.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
        SQLCmd.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59"))
        ' Driver -1 means all customers. Any other value narrows the sum to that Customer_No.
        If Driver <> -1 Then
            SQLCmd.CommandText &= " AND (Customer_No = @UserID) "


            SQLCmd.Parameters.AddWithValue("@UserID", Driver)
        End If
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' With Driver -1 the command has no parameters at all. The single row holds NULL if no invoice
    ''' of payment_type_No 7 exists.
    ''' </summary>
    Public Shared Function ReturnTotalPaymentAll(ByVal Driver As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' The same total over all dates. Driver -1 means all customers.
        SQLCmd.CommandText = "SELECT SUM(Paid_Value) AS Paid_Value FROM MasterInvoice WHERE  (payment_type_No = 7)"
        If Driver <> -1 Then
            SQLCmd.CommandText &= " AND (Customer_No = @UserID) "


            SQLCmd.Parameters.AddWithValue("@UserID", Driver)
        End If
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' The customer filter is always applied, so -1 has no all-customers meaning here and matches
    ''' only receipts from customer -1.
    ''' </summary>
    Public Shared Function ReturnTotalDeposite(ByVal customer As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' The sum covers the customer's visible receipts over all dates. If the customer has none,
        ' the single row holds NULL.
        SQLCmd.CommandText = "SELECT     SUM(CASE WHEN Visibility = 0 THEN 0 ELSE Receipt_Voucher_Val END) AS Value FROM Receipt_Vouchers WHERE Receipt_From = @Customer and CompID = @CompID and (BranchID=@BranchID or @BranchID  =-1 ) "
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)

        SQLCmd.Parameters.AddWithValue("@Customer", customer)
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' No Visibility test is made here, so hidden vouchers show their stored value, unlike in
    ''' ReturnReceiptInformation. There is no company or branch filter, and Customers is joined on
    ''' ID alone.
    ''' </summary>
    Public Shared Function ReturnReceiptInformationByDate(ByVal Customer As Integer, ByVal SDate As DateTime, ByVal EDate As DateTime)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        Dim CMD As String
        ' The INNER JOINs drop vouchers whose customer or payment type has no matching row.
        ' Customer -1 means all customers.
        CMD = " SELECT     Receipt_Vouchers.Receipt_Voucher_ID, CONVERT(varchar(20), Receipt_Vouchers.Receipt_Voucher_Date, 103) AS ReceiptDate, 
                  Receipt_Vouchers.Receipt_Voucher_Val, Receipt_Vouchers.Statment, CONVERT(varchar(20), Receipt_Vouchers.Check_Date, 103) AS CheckDate, 
                 Receipt_Vouchers.Deposite, Receipt_Vouchers.FirstUser, Customers.Cust_Name, PaymentsTypes.EDesc,ToPoint,PosNo 
 FROM         Receipt_Vouchers INNER JOIN 
                 Customers ON Receipt_Vouchers.Receipt_From = Customers.Cust_ID INNER JOIN 
                 PaymentsTypes ON PaymentsTypes.Pymnt_Type_ID = Receipt_Vouchers.Receipt_Voucher_Type 
 WHERE     (Receipt_Vouchers.Receipt_Voucher_Date >= @SDate) AND (Receipt_Vouchers.Receipt_Voucher_Date <= @EDate)  "
        If Customer <> -1 Then
            CMD &= "AND (Customers.Cust_ID = @UserID)"
            SQLCmd.Parameters.AddWithValue("@UserID", Customer)
        End If
        ' Parameters are bound when Fill executes. Adding them after the optional filter but
        ' before CommandText is set therefore works the same as any other order.
        SQLCmd.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
        SQLCmd.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59"))
        SQLCmd.CommandText = CMD
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' WHERE 1 = 1 is a constant true start, so every later condition, the appended customer filter
    ''' included, can begin with AND.
    ''' </summary>
    Public Shared Function ReturnTotalDepositeByDate(ByVal customer As Integer, ByVal SDate As DateTime, ByVal EDate As DateTime, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' Hidden vouchers add 0. With no matching rows the single result row holds NULL.
        SQLCmd.CommandText = "SELECT    SUM(CASE WHEN Visibility = 0 THEN 0 ELSE Receipt_Voucher_Val END) AS Value FROM Receipt_Vouchers " _
                           & "WHERE 1 = 1 AND (Receipt_Voucher_Date >= @SDate ) 
                  AND (Receipt_Voucher_Date <= @EDate)  and CompID = @CompID and (BranchID=@BranchID or @BranchID  = -1 )"
        ' The range runs from midnight of SDate to the end of EDate, so vouchers stored with a time
        ' on EDate are counted.
        SQLCmd.Parameters.AddWithValue("@SDate", SDate.Date)
        ' Whatever times are passed in, SDate becomes midnight and EDate becomes 23:59:59 of its
        ' day. For example, an EDate at 08:15 still counts a voucher stored at 22:00 that day.
        SQLCmd.Parameters.AddWithValue("@EDate", EDate.Date.AddDays(1).AddSeconds(-1))
        ' customer -1 means all customers.
        If customer <> -1 Then
            SQLCmd.CommandText &= " AND (Receipt_From = @Customer) "
            SQLCmd.Parameters.AddWithValue("@Customer", customer)
        End If
        SQLCmd.Parameters.AddWithValue("@CompID", CompID)
        SQLCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' Neither statement filters by company or branch, and Customers is joined on ID alone. Each
    ''' invoice therefore enters #Tbl once per Customers row that has its Customer_No.
    ''' </summary>
    Public Shared Function GetReminderCustomer(ByVal CustomerNo As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' The first statement stores each credit invoice's net value (Paid_Value minus PointValue
        ' minus returns) in #Tbl. The second subtracts the customer's visible receipts from the
        ' total. For example, invoices of 500 and 300 with receipts of 450 give 350. With no
        ' invoices SUM(Value) is NULL, so the result is NULL. Only invoices whose cashier exists
        ' in Users are counted.
        SQLCmd.CommandText = "SELECT (	MasterInvoice_1.Paid_Value - MasterInvoice_1.PointValue - ISNULL 
   ((SELECT     SUM(((1 + SlaveReturnsProduct.Tax_Per) * SlaveReturnsProduct.Sell_Price * SlaveReturnsProduct.Qty) * (1 - 
               SlaveReturnsProduct.Discount_Per)) 
     AS Payment_Value 
  FROM SlaveReturnsProduct 
            INNER JOIN 
   MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND 
    SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND 
   SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No 
            INNER JOIN 
   MasterInvoice ON MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No AND 
    MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No 
  WHERE (MasterReturnsProduct.CustomerNo = MasterInvoice_1.Customer_No) AND (MasterInvoice_1.Invoice_No = MasterInvoice.Invoice_No)), 0)) AS Value into #Tbl 
 FROM 
   MasterInvoice AS MasterInvoice_1 INNER JOIN 
  Customers ON MasterInvoice_1.Customer_No = Customers.Cust_ID INNER JOIN 
 Users ON MasterInvoice_1.Cashier_No = Users.Users_ID AND 
                  MasterInvoice_1.Cashier_No = Users.Users_ID 
 WHERE (MasterInvoice_1.payment_type_No = 7) and MasterInvoice_1.Customer_No =@CustomerNo

 select SUM(Value) - (SELECT   isnull( SUM(CASE WHEN Visibility = 0 THEN 0 ELSE Receipt_Voucher_Val END) ,0) 
  FROM Receipt_Vouchers Where Receipt_From = @CustomerNo)  AS Value from #Tbl drop table #Tbl "
        ' SELECT INTO produces no result set. The DataTable therefore holds the single row from
        ' the second statement, with one column named Value. #Tbl exists only in this session and
        ' is dropped within the same batch.
        SQLCmd.Parameters.AddWithValue("@CustomerNo", CustomerNo)

        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' Driver -1 means all customers. Any other value is compared with Receipt_From, and the rows
    ''' come back unsorted.
    ''' </summary>
    Public Shared Function ReturnValueInformation(ByVal Driver As Integer, ByVal SDate As DateTime, ByVal EDate As DateTime)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' This returns raw values with no Visibility filter and no company or branch filter.
        SQLCmd.CommandText = " SELECT     Receipt_Voucher_Val, Receipt_Voucher_Date, Receipt_From  
 FROM Receipt_Vouchers 
 WHERE     (Receipt_Voucher_Date >= @SDate) AND (Receipt_Voucher_Date <= @EDate)"
        SQLCmd.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
        SQLCmd.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59"))
        If Driver <> -1 Then
            SQLCmd.CommandText &= " AND (Receipt_From = @Receipt_From) "
            SQLCmd.Parameters.AddWithValue("@Receipt_From", Driver)
        End If
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' Each row carries the voucher's columns followed by every company column listed, including
    ''' both logo fields. A table with no Company_Informations rows therefore returns nothing, even
    ''' when the voucher exists.
    ''' </summary>
    Public Shared Function ReturnReceiptVoucherByID(ByVal Receipt_Voucher_ID As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' The CROSS JOIN repeats the voucher once per Company_Informations row. There is no
        ' company or branch filter, so the same ID in several branches returns several rows.
        SQLCmd.CommandText = " SELECT     Receipt_Vouchers.Receipt_Voucher_ID, Receipt_Vouchers.Receipt_Voucher_Date, 
                       Receipt_Vouchers.Receipt_From, Receipt_Vouchers.Receipt_Voucher_Val, 
                         Receipt_Vouchers.Statment, Receipt_Vouchers.Receipt_Voucher_Type, 
                         Receipt_Vouchers.Bank_No, Receipt_Vouchers.BankBrch_No, Receipt_Vouchers.Check_No, 
                         Receipt_Vouchers.Check_Date, Receipt_Vouchers.Deposite, Receipt_Vouchers.FirstUser, Receipt_Vouchers.CashierID, Receipt_Vouchers.InvoiceID, 
                         Receipt_Vouchers.Visibility, Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ID, 
                         Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, 
                         Company_Informations.Comp_Website, Company_Informations.Comp_Email, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, 
                         Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, Company_Informations.Report_Header, 
                         Company_Informations.Report_Footer, Company_Informations.Service_Percent, Company_Informations.Comp_Logos,ToPoint,PosNo 
 FROM         Receipt_Vouchers CROSS JOIN 
                         Company_Informations 
 WHERE     (Receipt_Vouchers.Receipt_Voucher_ID = @Receipt_Voucher_ID) "
        SQLCmd.Parameters.AddWithValue("@Receipt_Voucher_ID", Receipt_Voucher_ID)
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' Compare with ReturnTotalDeposite, which counts hidden vouchers as 0 and filters by company
    ''' and branch. A customer with no vouchers gives one row holding NULL.
    ''' </summary>
    Public Shared Function ReturnTotalDepositeByCutomerID(ByVal customer As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon

        ' This sums every voucher of the customer, including those with Visibility 0, across all
        ' companies and branches.
        SQLCmd.CommandText = "SELECT     SUM(Receipt_Voucher_Val) AS TotalReceipt FROM Receipt_Vouchers WHERE Receipt_From = @Customer "
        SQLCmd.Parameters.AddWithValue("@Customer", customer)

        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' The customer filter is always applied, so Driver -1 has no all-customers meaning here. The
    ''' single row holds NULL when the customer has no such invoice.
    ''' </summary>
    Public Shared Function ReturnCreditInformationTotal(ByVal Driver As Integer)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' This sums Paid_Value of the customer's invoices with payment_type_No 7. Returns and
        ' PointValue are not deducted, and only invoices whose cashier exists in Users count.
        SQLCmd.CommandText = " SELECT     SUM(MasterInvoice.Paid_Value) AS TotalPaid 
FROM         MasterInvoice INNER JOIN 
                  Customers ON MasterInvoice.Customer_No = Customers.Cust_ID INNER JOIN 
                  Users ON MasterInvoice.Cashier_No = Users.Users_ID AND 
                  MasterInvoice.Cashier_No = Users.Users_ID 
WHERE     (MasterInvoice.payment_type_No = 7) AND (Customers.Cust_ID = @UserID) "
        SQLCmd.Parameters.AddWithValue("@UserID", Driver)
        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' CONVERT(DATE, ...) drops the stored time, but the parameters keep theirs, and a date
    ''' compared with a datetime is taken as midnight. A FromDate passed with 10:00 therefore leaves
    ''' out vouchers on FromDate's own day, while any time on ToDate still includes that day. No
    ''' company or branch filter is applied, and any error gives Nothing.
    ''' </summary>
    Public Shared Function GetAll_PointreceiptsByDate(ByVal FromDate As DateTime,
                                                      ByVal ToDate As DateTime,
                                                      ByVal POSNo As Integer,
                                                      ByVal UserNo As Integer)
        Try
            Dim CMD As String

            Dim SQLCon As New SqlConnection(ConStr)
            Dim SQLCmd As New SqlCommand
            Dim Dt As New DataTable
            Dim SQLDataAdap As New SqlDataAdapter

            SQLCmd.Connection = SQLCon

            ' Only vouchers flagged ToPoint = 1 are summed, with hidden ones counted as 0. ISNULL
            ' makes an empty range give 0 rather than NULL.
            CMD = "SELECT ISNULL(SUM(CASE WHEN Receipt_Vouchers.Visibility =0 THEN 0 ELSE Receipt_Voucher_Val END),0) AS Receipt_Voucher_Val
                FROM Receipt_Vouchers
                WHERE CONVERT(DATE,Receipt_Voucher_Date) BETWEEN @FromDate AND @ToDate
                AND ToPoint = 1"

            ' POSNo or UserNo of 0 or less adds no filter, so all points or all users are
            ' included.
            If POSNo > 0 Then
                CMD &= " AND PosNo = @Point_ID "
                SQLCmd.Parameters.AddWithValue("@Point_ID", POSNo)
            End If

            If UserNo > 0 Then
                CMD &= " AND UserNo = @UserNo "
                SQLCmd.Parameters.AddWithValue("@UserNo", UserNo)
            End If

            SQLCmd.Parameters.AddWithValue("@FromDate", FromDate)
            SQLCmd.Parameters.AddWithValue("@ToDate", ToDate)

            SQLCmd.CommandText = CMD

            SQLDataAdap.SelectCommand = SQLCmd
            SQLDataAdap.Fill(Dt)

            Return Dt
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Vouchers with ToPoint NULL fall into neither this sum nor the one in
    ''' GetAll_PointreceiptsByDate, since NULL equals neither 0 nor 1. AddReceiptVoucher and
    ''' ModifyUser always write 0 or 1.
    ''' </summary>
    Public Shared Function GetAll_PointreceiptsByDateCheck(ByVal FromDate As DateTime,
                                                           ByVal ToDate As DateTime,
                                                      ByVal POSNo As Integer,
                                                      ByVal UserNo As Integer)
        Try
            Dim CMD As String

            Dim SQLCon As New SqlConnection(ConStr)
            Dim SQLCmd As New SqlCommand
            Dim Dt As New DataTable
            Dim SQLDataAdap As New SqlDataAdapter

            SQLCmd.Connection = SQLCon

            ' The same sum as GetAll_PointreceiptsByDate, but over vouchers with ToPoint = 0.
            CMD = "SELECT ISNULL(SUM(CASE WHEN Receipt_Vouchers.Visibility =0 THEN 0 ELSE Receipt_Voucher_Val END),0) AS Receipt_Voucher_Val
          FROM Receipt_Vouchers
          WHERE CONVERT(DATE,Receipt_Voucher_Date) BETWEEN @FromDate AND @ToDate
          AND ToPoint = 0 "

            ' As above, POSNo or UserNo of 0 or less adds no filter.
            If POSNo > 0 Then
                CMD &= " AND PosNo = @Point_ID "
                SQLCmd.Parameters.AddWithValue("@Point_ID", POSNo)
            End If

            If UserNo > 0 Then
                CMD &= " AND UserNo = @UserNo "
                SQLCmd.Parameters.AddWithValue("@UserNo", UserNo)
            End If

            SQLCmd.Parameters.AddWithValue("@FromDate", FromDate)
            SQLCmd.Parameters.AddWithValue("@ToDate", ToDate)

            SQLCmd.CommandText = CMD

            SQLDataAdap.SelectCommand = SQLCmd
            SQLDataAdap.Fill(Dt)

            Return Dt
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' CommandType stays Text, so the SQL below is sent as an ad hoc batch. BYBalance is the same
    ''' opening figure on every row. For example, invoices worth 500 after points, returns worth 50
    ''' and receipts worth 200, all before FromDate, give -500 + 50 + 200 = -250. Balance is a
    ''' constant 0.0 in all three blocks.
    ''' </summary>
    Public Shared Function SP_StatmentOfAccount(ByVal FromDate As DateTime,
                                                ByVal ToDate As DateTime,
                                                ByVal CustomerNo As Integer) As DataTable

        Try
            ' Returns in this statement are valued as Qty × (1+Tax_Per) × (1+Service_Per) ×
            ' Sell_Price, with no discount, unlike the credit reports above. For example, qty 3,
            ' price 10, tax 0.15 and service 0.1 give 37.95. The return block groups the lines of
            ' each return into one row.
            Dim SQLCon As New SqlConnection(ConStr)
            ' Receipts here are summed with no Visibility test, so hidden vouchers keep their full
            ' value in BYBalance and in the third block. No company or branch filter is applied
            ' anywhere in the batch.
            Dim SQLCmd As New SqlCommand
            Dim SQLAdap As New SqlDataAdapter
            ' In the third block, ISNULL turns a missing Statment or Check_No into empty text.
            ' Without it, concatenating a NULL would make the whole description NULL under the
            ' default setting. The type word depends only on whether Receipt_Voucher_Type equals
            ' 1.
            SQLCmd.Connection = SQLCon
            ' Three blocks are stacked with UNION ALL, so the column names come from the first
            ' block. Description 1 marks credit invoices (type 7), whose value (Paid_Value minus
            ' PointValue) is negated; BYBalance counts the credit invoices before FromDate alike.
            ' Description 2 marks returns and Description 3 marks receipts, and both stay positive.
            ' Summing Paid_Value over a customer's rows therefore gives movement in the
            ' receipt-minus-debt direction.
            SQLCmd.CommandText = "SELECT     MasterInvoice_1.Invoice_No, MasterInvoice_1.Sell_Date, 1 AS Description, MasterInvoice_1.Customer_No, 
 (MasterInvoice_1.Paid_Value - MasterInvoice_1.PointValue )* - 1 AS Paid_Value, 
 (SELECT     ISNULL(SUM(Paid_Value - PointValue), 0) * - 1 AS Expr1 
  FROM         MasterInvoice AS MasterInvoice_4 
 WHERE     (Sell_Date < @FromDate) AND (Customer_No = @Customer_No) AND (payment_type_No = 7)) + 
 (SELECT     ISNULL(SUM((SlaveReturnsProduct_4.Qty * (1 + SlaveReturnsProduct_4.Tax_Per)) * (1 + SlaveReturnsProduct_4.Service_Per) 
   * SlaveReturnsProduct_4.Sell_Price), 0) AS Expr1  
  FROM         MasterReturnsProduct AS MasterReturnsProduct_4 INNER JOIN 
  SlaveReturnsProduct AS SlaveReturnsProduct_4 ON MasterReturnsProduct_4.Master_No = SlaveReturnsProduct_4.Slave_No AND 
   MasterReturnsProduct_4.point_No = SlaveReturnsProduct_4.PosNo AND 
   MasterReturnsProduct_4.Branch_No = SlaveReturnsProduct_4.BranchNo  
 WHERE     (MasterReturnsProduct_4.Return_Date < @FromDate) AND (MasterReturnsProduct_4.CustomerNo = @Customer_No)) + 
 (SELECT     ISNULL(SUM(Receipt_Voucher_Val), 0) AS Expr1  
  FROM         Receipt_Vouchers  
 WHERE     (Receipt_Voucher_Date < @FromDate) AND (Receipt_From = @Customer_No)) AS BYBalance, 0.0 AS Balance, Customers.Cust_Name, 
  Customers.Cust_Phone, Customers.Cust_Address, Company_Informations.Comp_AName, Company_Informations.Comp_Logo, Company_Informations.Comp_Logos, 
  'فاتورة مبيعات رقم ' + CONVERT(Varchar(20), MasterInvoice_1.Invoice_No) AS DescriptionText 
FROM         MasterInvoice AS MasterInvoice_1 INNER JOIN 
 Customers ON MasterInvoice_1.Customer_No = Customers.Cust_ID CROSS JOIN 
   Company_Informations  
WHERE     (MasterInvoice_1.Sell_Date BETWEEN @FromDate AND @ToDate) AND (MasterInvoice_1.Customer_No = @Customer_No) AND (MasterInvoice_1.payment_type_No = 7)  
UNION ALL  
SELECT     MasterReturnsProduct_1.Master_No, MasterReturnsProduct_1.Return_Date, 2 AS Description, MasterReturnsProduct_1.CustomerNo, 
  SUM((SlaveReturnsProduct_1.Qty * (1 + SlaveReturnsProduct_1.Tax_Per)) * (1 + SlaveReturnsProduct_1.Service_Per) * SlaveReturnsProduct_1.Sell_Price) AS Expr1, 
 (SELECT     ISNULL(SUM(Paid_Value - PointValue), 0) * - 1 AS Expr1  
  FROM         MasterInvoice AS MasterInvoice_3  
 WHERE     (Sell_Date < @FromDate) AND (Customer_No = @Customer_No) AND (payment_type_No = 7)) + 
 (SELECT     ISNULL(SUM((SlaveReturnsProduct_3.Qty * (1 + SlaveReturnsProduct_3.Tax_Per)) * (1 + SlaveReturnsProduct_3.Service_Per) 
   * SlaveReturnsProduct_3.Sell_Price), 0) AS Expr1    
 FROM         MasterReturnsProduct AS MasterReturnsProduct_3 INNER JOIN 
  SlaveReturnsProduct AS SlaveReturnsProduct_3 ON MasterReturnsProduct_3.Master_No = SlaveReturnsProduct_3.Slave_No AND 
    MasterReturnsProduct_3.point_No = SlaveReturnsProduct_3.PosNo AND 
   MasterReturnsProduct_3.Branch_No = SlaveReturnsProduct_3.BranchNo 
WHERE     (MasterReturnsProduct_3.Return_Date < @FromDate) AND (MasterReturnsProduct_3.CustomerNo = @Customer_No)) + 
 (SELECT     ISNULL(SUM(Receipt_Voucher_Val), 0) AS Expr1    
 FROM         Receipt_Vouchers AS Receipt_Vouchers_3    
 WHERE     (Receipt_Voucher_Date < @FromDate) AND (Receipt_From = @Customer_No)) AS BYBalance, 0.0 AS Balance, Customers_2.Cust_Name, 
  Customers_2.Cust_Phone, Customers_2.Cust_Address, Company_Informations_2.Comp_AName, NULL AS Expr2, Company_Informations_2.Comp_Logos, 
        'مرتجع مبيعات رقم ' + CONVERT(Varchar(20), MasterReturnsProduct_1.Master_No) AS DescriptionText 
FROM         MasterReturnsProduct AS MasterReturnsProduct_1 INNER JOIN 
  SlaveReturnsProduct AS SlaveReturnsProduct_1 ON MasterReturnsProduct_1.Master_No = SlaveReturnsProduct_1.Slave_No AND 
   MasterReturnsProduct_1.point_No = SlaveReturnsProduct_1.PosNo AND MasterReturnsProduct_1.Branch_No = SlaveReturnsProduct_1.BranchNo INNER JOIN 
   Customers AS Customers_2 ON MasterReturnsProduct_1.CustomerNo = Customers_2.Cust_ID CROSS JOIN 
 Company_Informations AS Company_Informations_2 
WHERE     (MasterReturnsProduct_1.Return_Date BETWEEN @FromDate AND @ToDate) AND (MasterReturnsProduct_1.CustomerNo = @Customer_No) 
GROUP BY MasterReturnsProduct_1.Master_No, MasterReturnsProduct_1.Return_Date, MasterReturnsProduct_1.CustomerNo, Customers_2.Cust_Name, 
   Customers_2.Cust_Phone, Customers_2.Cust_Address, Company_Informations_2.Comp_AName, Company_Informations_2.Comp_Logos 
 UNION ALL 
 SELECT     Receipt_Vouchers_1.Receipt_Voucher_ID, Receipt_Vouchers_1.Receipt_Voucher_Date, 3 AS Description, Receipt_Vouchers_1.Receipt_From, 
 Receipt_Vouchers_1.Receipt_Voucher_Val, 
 (SELECT     ISNULL(SUM(Paid_Value - PointValue), 0) * - 1 AS Expr1  
  FROM         MasterInvoice AS MasterInvoice_2   
 WHERE     (Sell_Date < @FromDate) AND (Customer_No = @Customer_No) AND (payment_type_No = 7)) +  
 (SELECT     ISNULL(SUM((SlaveReturnsProduct_2.Qty * (1 + SlaveReturnsProduct_2.Tax_Per)) * (1 + SlaveReturnsProduct_2.Service_Per)  
 * SlaveReturnsProduct_2.Sell_Price), 0) AS Expr1  
 FROM         MasterReturnsProduct AS MasterReturnsProduct_2 INNER JOIN 
 SlaveReturnsProduct AS SlaveReturnsProduct_2 ON MasterReturnsProduct_2.Master_No = SlaveReturnsProduct_2.Slave_No AND 
   MasterReturnsProduct_2.point_No = SlaveReturnsProduct_2.PosNo AND  
 MasterReturnsProduct_2.Branch_No = SlaveReturnsProduct_2.BranchNo    
 WHERE     (MasterReturnsProduct_2.Return_Date < @FromDate) AND (MasterReturnsProduct_2.CustomerNo = @Customer_No)) +  
 (SELECT     ISNULL(SUM(Receipt_Voucher_Val), 0) AS Expr1  
  FROM         Receipt_Vouchers AS Receipt_Vouchers_2   
 WHERE     (Receipt_Voucher_Date < @FromDate) AND (Receipt_From = @Customer_No)) AS BYBalance, 0.0 AS Balance, Customers_1.Cust_Name, 
     Customers_1.Cust_Phone, Customers_1.Cust_Address, Company_Informations_1.Comp_AName, Company_Informations_1.Comp_Logo, 
    Company_Informations_1.Comp_Logos, 'دفعة ' + CASE Receipt_Voucher_Type WHEN 1 THEN 'نقداً ' ELSE 'شيك ' END + ' ' + ISNULL(Receipt_Vouchers_1.Statment, '')  
 + ' ' + ISNULL(Receipt_Vouchers_1.Check_No, '') AS Expr1
FROM         Receipt_Vouchers AS Receipt_Vouchers_1 INNER JOIN 
 Customers AS Customers_1 ON Receipt_Vouchers_1.Receipt_From = Customers_1.Cust_ID CROSS JOIN 
 Company_Informations AS Company_Informations_1
WHERE     (Receipt_Vouchers_1.Receipt_Voucher_Date BETWEEN @FromDate AND @ToDate) AND (Receipt_Vouchers_1.Receipt_From = @Customer_No) "
            ' SqlClient adds the missing @ prefix, so these names bind to @Customer_No, @FromDate
            ' and @ToDate in the text.
            SQLCmd.Parameters.Add("Customer_No", SqlDbType.Int)
            SQLCmd.Parameters("Customer_No").Value = CustomerNo

            ' These SQL types are declared, not inferred, so CustomerNo goes as Int and both dates
            ' as DateTime. The dates are used as given, and BETWEEN includes ToDate only up to its
            ' exact time, so a ToDate at midnight leaves out anything stored later that day.
            SQLCmd.Parameters.Add("FromDate", SqlDbType.DateTime)
            SQLCmd.Parameters("FromDate").Value = FromDate

            SQLCmd.Parameters.Add("ToDate", SqlDbType.DateTime)
            SQLCmd.Parameters("ToDate").Value = ToDate

            ' A timeout of 0 lets this statement run with no time limit. On any exception the
            ' function returns Nothing.
            SQLCmd.CommandTimeout = 0

            SQLAdap.SelectCommand = SQLCmd
            Dim DTAddMaster As New DataTable
            SQLAdap.Fill(DTAddMaster)
            SQLCmd.Dispose()
            SQLCon.Dispose()
            SQLAdap.Dispose()
            Return DTAddMaster
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' InvoiceID is untyped, and no company or branch is tested, so an Invoice_No used in several
    ''' branches returns one row for each. For example, Paid_Value 100, PointValue 5 and ReturnValue
    ''' 31.05 net to 63.95 when the caller subtracts them.
    ''' </summary>
    Public Shared Function ReturnData_frmSelectedInvoice(ByVal InvoiceID)
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim SQLAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' ReturnValue is the invoice's returned amount using the discount formula. It is returned
        ' beside Paid_Value and PointValue so the caller can net them.
        SQLCmd.CommandText = " SELECT     Paid_Value, PointValue, ISNULL 
                            ((SELECT     SUM(((1 + SlaveReturnsProduct.Tax_Per) * SlaveReturnsProduct.Sell_Price * SlaveReturnsProduct.Qty) * (1 - SlaveReturnsProduct.Discount_Per)) 
                                                     AS Payment_Value 
                           FROM          SlaveReturnsProduct INNER JOIN 
                                               MasterReturnsProduct ON SlaveReturnsProduct.Slave_No = MasterReturnsProduct.Master_No AND 
                                            SlaveReturnsProduct.PosNo = MasterReturnsProduct.point_No AND SlaveReturnsProduct.BranchNo = MasterReturnsProduct.Branch_No INNER JOIN 
                                        MasterInvoice ON MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No AND 
                                      MasterReturnsProduct.ReferanceInvoiceNo = MasterInvoice.Invoice_No             WHERE      (MasterReturnsProduct.CustomerNo = MasterInvoice_1.Customer_No) AND (MasterInvoice_1.Invoice_No = MasterInvoice.Invoice_No)), 0) 
                   AS ReturnValue, Invoice_No 
 FROM         MasterInvoice AS MasterInvoice_1 
  WHERE     (Invoice_No = @InvoiceID) "

        SQLCmd.Parameters.AddWithValue("@InvoiceID", InvoiceID)

        SQLCmd.CommandTimeout = 222

        SQLAdap.SelectCommand = SQLCmd
        Dim DTAddMaster As New DataTable
        SQLAdap.Fill(DTAddMaster)
        SQLCmd.Dispose()
        SQLCon.Dispose()
        SQLAdap.Dispose()
        Return DTAddMaster
    End Function

    ''' <summary>
    ''' There is no Try and no explicit Open. Fill opens and closes the connection, and any error
    ''' reaches the caller. The column named Exp_Date holds an integer year, not a date.
    ''' </summary>
    Public Shared Function SelectAllReceiptYear() As DataTable
        Dim SQLCon As New SqlConnection(ConStr)
        Dim SQLCmd As New SqlCommand
        Dim Dt As New DataTable
        Dim SQLDataAdap As New SqlDataAdapter
        SQLCmd.Connection = SQLCon
        ' Distinct years in ascending order, across all companies and branches.
        SQLCmd.CommandText = "SELECT DISTINCT Year(Receipt_Voucher_Date)AS Exp_Date FROM dbo.Receipt_Vouchers order by Year(Receipt_Voucher_Date)"
        SQLDataAdap.SelectCommand = SQLCmd
        SQLDataAdap.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' The filters match ReturnReceiptInformationIsPremium, ToDate at midnight included, so both
    ''' lists draw on the same premium vouchers. This one returns only the identifying columns,
    ''' reduced by DISTINCT.
    ''' </summary>
    Public Shared Function ReturnReceiptCustoerIsPremium(ByVal Customer As Integer,
                                                    ByVal FromDate As String,
                                                    ByVal ToDate As String) As DataTable
        Try

            Dim SQLCon As New SqlConnection(ConStr)
            Dim SQLCmd As New SqlCommand
            Dim SQLAdap As New SqlDataAdapter
            SQLCmd.Connection = SQLCon
            ' Customer 0 is treated as -1, meaning all customers.
            If Customer = 0 Or IsNothing(Customer) Then
                Customer = -1
            End If
            Dim CMD As String
            ' DISTINCT gives one row per combination of recorder, user, customer and payment type
            ' among premium vouchers in the range.
            CMD = "SELECT DISTINCT Receipt_Vouchers.FirstUser, Users.User_Full_Name, Customers.Cust_Name, PaymentsTypes.EDesc,
Customers.Cust_ID FROM  Receipt_Vouchers LEFT JOIN Users ON Users.Users_ID = Receipt_Vouchers.CashierID
 LEFT JOIN Customers ON Receipt_Vouchers.Receipt_From = Customers.Cust_ID 
LEFT JOIN PaymentsTypes ON PaymentsTypes.Pymnt_Type_ID = Receipt_Vouchers.Receipt_Voucher_Type
WHERE Receipt_Vouchers. IsPremium = 'True'  AND Receipt_Vouchers.Receipt_Voucher_Date Between 
@FromDate AND @ToDate "
            SQLCmd.Parameters.AddWithValue("@FromDate", CDate(FromDate).Date)
            SQLCmd.Parameters.AddWithValue("@ToDate", CDate(ToDate).Date)

            If Customer <> -1 Then
                CMD &= "AND (Receipt_Vouchers.Receipt_From = @Customer)"
                SQLCmd.Parameters.AddWithValue("@Customer", Customer)
            End If

            ' As in ReturnReceiptInformationIsPremium, ORDER BY is appended last, after the
            ' optional customer filter.
            CMD &= " order by Customers.Cust_Name "

            SQLCmd.CommandText = CMD
            SQLCmd.CommandTimeout = 222

            SQLAdap.SelectCommand = SQLCmd
            Dim DTAddMaster As New DataTable
            SQLAdap.Fill(DTAddMaster)
            SQLCmd.Dispose()
            SQLCon.Dispose()
            SQLAdap.Dispose()
            Return DTAddMaster
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' The whole-day bounds are built as in ReturnCreditInformation. Any failure returns Nothing.
    ''' </summary>
    Public Shared Function AgingCredit(ByVal SDate As DateTime, ByVal EDate As DateTime) As DataTable
        Try
            Dim SQLCon As New SqlConnection(ConStr)
            Dim SQLCmd As New SqlCommand
            Dim SQLAdap As New SqlDataAdapter

            SQLCmd.Connection = SQLCon
            SQLCmd.CommandType = CommandType.StoredProcedure
            SQLCmd.CommandText = "SP_GetAgingCreditCustomer"

            ' Only the two bounds are sent. No company, branch or customer goes to the procedure,
            ' and any error, including a bound that fails to parse, ends as a Nothing result.
            SQLCmd.Parameters.AddWithValue("@FromDate", Convert.ToDateTime(SDate & " 00:00"))
            SQLCmd.Parameters.AddWithValue("@ToDate", Convert.ToDateTime(EDate & " 23:59"))
            SQLCmd.CommandTimeout = 222

            SQLAdap.SelectCommand = SQLCmd
            Dim DTAddMaster As New DataTable
            SQLAdap.Fill(DTAddMaster)
            SQLCmd.Dispose()
            SQLCon.Dispose()
            SQLAdap.Dispose()
            Return DTAddMaster
        Catch ex As Exception

        End Try
    End Function


End Class
