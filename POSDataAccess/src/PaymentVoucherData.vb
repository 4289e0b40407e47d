' Reads and writes payment vouchers in SQL Server through shared ADO.NET functions, and also
' totals type-7 purchases from MasterPurchase and SecMasterPurchase. Voucher IDs fall into two
' ranges: below 100000 when IsExternalSupplier is False, and 100000 or more when it is True. Most
' readers pick their SQL by that flag. Each function builds its own SqlConnection from ConStr and
' a parameterized SqlCommand, then either executes it or fills a DataTable through a
' SqlDataAdapter, so no state is shared between calls. In several queries an argument of -1 for
' supplier or branch removes that filter, and some functions swallow exceptions and return a
' default value instead.
Imports System.Data.SqlClient
''' <summary>
''' All members are Shared, so callers use the class without creating instances.
''' </summary>
Public Class PaymentVoucherData
    ''' <summary>
    ''' Inserts one Payment_Vouchers row from the arguments, including CompID and BranchID, and
    ''' returns the value read from the return-value parameter. The voucher ID comes from the caller
    ''' and is not generated here. Optional bank, branch, check and statement fields are stored as
    ''' NULL when they hold their default values, as the checks below show. If opening or executing
    ''' throws, the empty Catch discards the error and the function returns ReturnValue's initial 0.
    ''' </summary>
    Public Shared Function AddPymntVouch(ByVal PymntVouchID As Integer, ByVal PymntVouchDate As Date, _
                                      ByVal PaidTo As Integer, ByVal PymntVouchVal As Double, _
                                       ByVal Statment As String, ByVal PymntVouchType As Integer, ByVal BankNo As Integer, ByVal BankBrchNo As Integer, _
                                      ByVal CheckNo As String, ByVal CheckDate As DateTime, _
                                       ByVal Deposite As Boolean, ByVal FirstUser As Boolean, ByVal visibility As Boolean, ByVal Pymnt_Time As DateTime, ByVal UserName As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim ReturnValue As Integer
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        myCommand.Connection = myConnection
        ' The column list and the VALUES list are built in three string pieces, and each holds
        ' seventeen entries. Values bind to columns by position, so any column added to one list
        ' must be added to the other at the same place.
        myCommand.CommandText = " INSERT INTO Payment_Vouchers " & _
                             " (Pymnt_Vouch_ID, Pymnt_Vouch_Date, Paid_To, Pymnt_Vouch_Val, Statment, Pymnt_Vouch_Type, Bank_No, BankBrch_No, Check_No, Check_Date, Deposite, "
        myCommand.CommandText = myCommand.CommandText & " FirstUser, Visibility,Pymnt_Time,UserName,CompID,BranchID) "
        myCommand.CommandText = myCommand.CommandText & " VALUES     (@Pymnt_Vouch_ID,@Pymnt_Vouch_Date,@Paid_To,@Pymnt_Vouch_Val,@Statment,@Pymnt_Vouch_Type,@Bank_No,@BankBrch_No,@Check_No,@Check_Date," & vbCrLf & "@Deposite,@FirstUser,@Visibility,@Pymnt_Time,@UserName,@CompID,@BranchID) "
        myCommand.Parameters.AddWithValue("CompID", CompID)
        myCommand.Parameters.AddWithValue("BranchID", BranchID)
        myCommand.Parameters.AddWithValue("Pymnt_Vouch_ID", PymntVouchID)
        myCommand.Parameters.AddWithValue("@Pymnt_Vouch_Date", PymntVouchDate)
        myCommand.Parameters.AddWithValue("@Paid_To", PaidTo)
        myCommand.Parameters.AddWithValue("@Pymnt_Vouch_Val", PymntVouchVal)
        ' In Visual Basic, comparing a String with Nothing is also true for an empty string. Both
        ' Nothing and "" therefore store NULL in Statment.
        If Statment = Nothing Then
            myCommand.Parameters.AddWithValue("@Statment", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@Statment", Statment)
        End If
        myCommand.Parameters.AddWithValue("@Pymnt_Vouch_Type", PymntVouchType)
        ' For an Integer, Nothing is 0, so a BankNo of 0 stores NULL and any other number is
        ' stored as given. BankBrchNo follows the same rule below.
        If BankNo = Nothing Then
            myCommand.Parameters.AddWithValue("@Bank_No", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@Bank_No", BankNo)
        End If
        If BankBrchNo = Nothing Then
            myCommand.Parameters.AddWithValue("@BankBrch_No", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@BankBrch_No", BankBrchNo)
        End If
        ' CheckNo is a String, so, as with Statment, both Nothing and "" become NULL.
        If CheckNo = Nothing Then
            myCommand.Parameters.AddWithValue("@Check_No", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@Check_No", CheckNo)
        End If
        ' For a DateTime, Nothing means DateTime.MinValue. Only that exact value stores NULL, and
        ' every other date is sent unchanged.
        If CheckDate = Nothing Then
            myCommand.Parameters.AddWithValue("@Check_Date", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@Check_Date", CheckDate)
        End If
        myCommand.Parameters.AddWithValue("@Deposite", Deposite)
        myCommand.Parameters.AddWithValue("@FirstUser", FirstUser)
        myCommand.Parameters.AddWithValue("@Visibility", visibility)
        myCommand.Parameters.AddWithValue("@Pymnt_Time", Pymnt_Time)
        myCommand.Parameters.AddWithValue("@UserName", UserName)
        ' The direction is set to ReturnValue on the next line, so the initial 0 passed here is
        ' never sent to the server. The parameter only receives the batch's return status.
        myCommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
        myCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            myConnection.Open()
            myCommand.ExecuteNonQuery()
            ' This is read only after ExecuteNonQuery, because the server fills the return-value
            ' parameter when the command completes. The Object value is converted to Integer on
            ' assignment.
            ReturnValue = myCommand.Parameters("ReturnValue").Value
        Catch ex As Exception
        Finally
            ' The Finally runs whether or not the Catch swallowed an error, so an opened
            ' connection is closed on both paths.
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Overwrites every editable column of the voucher whose Pymnt_Vouch_ID matches, using the same
    ''' NULL rules as AddPymntVouch. CompID and BranchID are not in the SET list and keep their
    ''' stored values. PymntVouchVal arrives as a String, so AddWithValue sends it as text. If no
    ''' row has that ID, nothing changes and no error arises. Failures are swallowed, and the
    ''' function then returns 0.
    ''' </summary>
    Public Shared Function UpdatePymntVouch(ByVal PymntVouchID As Integer, ByVal PymntVouchDate As Date, _
                                       ByVal PaidTo As Integer, ByVal PymntVouchVal As String, _
                                       ByVal Statment As String, ByVal PymntVouchType As Integer, ByVal BankNo As Integer, ByVal BankBrchNo As Integer, _
                                       ByVal CheckNo As String, ByVal CheckDate As DateTime, _
                                       ByVal Deposite As Boolean, ByVal FirstUser As Boolean, ByVal visibility As Boolean, ByVal Pymnt_Time As DateTime, ByVal UserName As Integer)
        Dim ReturnValue As Integer
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        myCommand.Connection = myConnection
        myCommand.CommandText = " UPDATE    Payment_Vouchers " & _
                             " SET              Pymnt_Vouch_Date = @Pymnt_Vouch_Date, Paid_To = @Paid_To, Pymnt_Vouch_Val = @Pymnt_Vouch_Val, Statment = @Statment, " & _
                             " Pymnt_Vouch_Type = @Pymnt_Vouch_Type, Bank_No = @Bank_No, BankBrch_No = @BankBrch_No, Check_No = @Check_No, Check_Date = @Check_Date, "
        ' Pymnt_Time and UserName are rewritten on every update. The WHERE clause matches on the
        ' ID alone.
        myCommand.CommandText = myCommand.CommandText & " Deposite = @Deposite, FirstUser = @FirstUser, Visibility = @Visibility,Pymnt_Time = @Pymnt_Time, UserName = @UserName " & _
                                 " WHERE     (Pymnt_Vouch_ID = @Pymnt_Vouch_ID) "
        myCommand.Parameters.AddWithValue("Pymnt_Vouch_ID", PymntVouchID)
        myCommand.Parameters.AddWithValue("@Pymnt_Vouch_Date", PymntVouchDate)
        myCommand.Parameters.AddWithValue("@Paid_To", PaidTo)
        myCommand.Parameters.AddWithValue("@Pymnt_Vouch_Val", PymntVouchVal)
        If Statment = Nothing Then
            myCommand.Parameters.AddWithValue("@Statment", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@Statment", Statment)
        End If
        myCommand.Parameters.AddWithValue("@Pymnt_Vouch_Type", PymntVouchType)
        If BankNo = Nothing Then
            myCommand.Parameters.AddWithValue("@Bank_No", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@Bank_No", BankNo)
        End If
        If BankBrchNo = Nothing Then
            myCommand.Parameters.AddWithValue("@BankBrch_No", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@BankBrch_No", BankBrchNo)
        End If
        If CheckNo = Nothing Then
            myCommand.Parameters.AddWithValue("@Check_No", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@Check_No", CheckNo)
        End If
        If CheckDate = Nothing Then
            myCommand.Parameters.AddWithValue("@Check_Date", DBNull.Value)
        Else
            myCommand.Parameters.AddWithValue("@Check_Date", CheckDate)
        End If
        myCommand.Parameters.AddWithValue("@Deposite", Deposite)
        myCommand.Parameters.AddWithValue("@FirstUser", FirstUser)
        myCommand.Parameters.AddWithValue("@Visibility", visibility)
        myCommand.Parameters.AddWithValue("@Pymnt_Time", Pymnt_Time)
        myCommand.Parameters.AddWithValue("@UserName", UserName)
        myCommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
        myCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            myConnection.Open()
            myCommand.ExecuteNonQuery()
            ReturnValue = myCommand.Parameters("ReturnValue").Value
        Catch ex As Exception
        Finally
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Returns every voucher of one company and branch within one ID range, ordered by ID.
    ''' Pymnt_Vouch_Date comes back as dd-mm-yyyy text (style 105). The lower-range query also
    ''' selects the raw date under the same name, and the DataTable keeps it as a second column with
    ''' a numeric suffix added to its name. The upper-range query returns only the text form.
    ''' </summary>
    Public Shared Function SelectAll_PymntVouchInformations(ByVal IsExternalSupplier As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim myTable As New DataTable
        Dim myDataAdapter As New SqlDataAdapter
        myCommand.Connection = myConnection
        If IsExternalSupplier = False Then
            myCommand.CommandText = " SELECT  Pymnt_Vouch_ID,CONVERT(Varchar(12),Pymnt_Vouch_Date, 105)as Pymnt_Vouch_Date, Pymnt_Vouch_Date, Paid_To, Pymnt_Vouch_Val, Statment, Pymnt_Vouch_Type, Bank_No, " & _
                                    " BankBrch_No, Check_No, Check_Date, Deposite, FirstUser, Visibility " & _
                                    " FROM         Payment_Vouchers WHERE Pymnt_Vouch_ID < 100000 and CompID = @CompID and BranchID = @BranchID  " & _
                                    " ORDER BY Pymnt_Vouch_ID "
        Else
            myCommand.CommandText = " SELECT  Pymnt_Vouch_ID, CONVERT(Varchar(12),Pymnt_Vouch_Date, 105)as Pymnt_Vouch_Date, Paid_To, Pymnt_Vouch_Val, Statment, Pymnt_Vouch_Type, Bank_No, " & _
                                   " BankBrch_No, Check_No, Check_Date, Deposite, FirstUser, Visibility " & _
                                   " FROM Payment_Vouchers WHERE Pymnt_Vouch_ID > = 100000 and CompID = @CompID and BranchID = @BranchID  " & _
                                   " ORDER BY Pymnt_Vouch_ID "
        End If
        myCommand.Parameters.AddWithValue("@CompID", CompID)
        myCommand.Parameters.AddWithValue("@BranchID", BranchID)
        myDataAdapter.SelectCommand = myCommand
        ' Fill opens the closed connection, runs the SELECT, loads the table and closes the
        ' connection again, so the returned table comes from this call. An exception here is
        ' outside the Try and reaches the caller.
        myDataAdapter.Fill(myTable)
        Try
            myConnection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' Closes the connection only if the Open in the Try left it open.
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
        Return myTable
    End Function
    ''' <summary>
    ''' Fetches one voucher by ID, restricted to the given company and branch. The parameters have
    ''' no declared type, so they are Object and AddWithValue picks the SQL type from each runtime
    ''' value. The function has no declared return type, so the DataTable is returned as Object. An
    ''' empty table means no voucher matched.
    ''' </summary>
    Public Shared Function SelectPymntVouchInformations_ByID(ByVal PymntVouchID, ByVal CompID, ByVal BranchID)
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim myTable As New DataTable
        Dim myDataAdapter As New SqlDataAdapter
        myCommand.Connection = myConnection
        myCommand.CommandText = " SELECT       Pymnt_Vouch_Date, Paid_To, Pymnt_Vouch_Val, Statment, Pymnt_Vouch_Type, Bank_No, " & _
                                " BankBrch_No, Check_No, Check_Date, Deposite, FirstUser, Visibility " & _
                                " FROM         Payment_Vouchers " & _
                                " WHERE     (Pymnt_Vouch_ID = @Pymnt_Vouch_ID) and CompID = @CompID and BranchID = @BranchID  "
        myCommand.Parameters.AddWithValue("@Pymnt_Vouch_ID", PymntVouchID)
        myCommand.Parameters.AddWithValue("@CompID", CompID)
        myCommand.Parameters.AddWithValue("@BranchID", BranchID)
        myDataAdapter.SelectCommand = myCommand
        ' The table is loaded by Fill, which manages the connection itself; the Try block that
        ' follows does not change the returned table.
        myDataAdapter.Fill(myTable)
        Try
            myConnection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
        Return myTable
    End Function
    ''' <summary>
    ''' Returns the highest voucher ID in the chosen range for one company and branch, through an
    ''' output parameter assigned inside the SELECT. With no rows, ISNULL yields 0 for the lower
    ''' range and 99999 for the upper, one below each range's first ID; adding one gives 1 or
    ''' 100000. If anything throws, the Return inside the Try is skipped and the function ends with
    ''' Integer's default of 0.
    ''' </summary>
    Public Shared Function SelectLastSrl_PymntVouch(ByVal IsEternalSupplier As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim PymntVouchID As Integer
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        myCommand.Connection = myConnection
        myCommand.CommandType = CommandType.Text
        If IsEternalSupplier = False Then
            ' The lower range's search is bounded by < 100000, so upper-range IDs never raise the
            ' lower maximum.
            myCommand.CommandText = "Select @PymntVouchID = ISNULL(Max(Pymnt_Vouch_ID),0) From Payment_Vouchers WHERE CompID = @CompID and BranchID = @BranchID and  Pymnt_Vouch_ID < 100000 "
        Else
            myCommand.CommandText = "Select @PymntVouchID = ISNULL(Max(Pymnt_Vouch_ID),99999) From Payment_Vouchers WHERE CompID = @CompID and BranchID = @BranchID  and Pymnt_Vouch_ID >= 100000 "
        End If
        myCommand.Parameters.AddWithValue("@CompID", CompID)
        myCommand.Parameters.AddWithValue("@BranchID", BranchID)
        myCommand.Parameters.AddWithValue("@PymntVouchID", PymntVouchID)
        ' Output direction makes the server write @PymntVouchID back. The initial 0 added above
        ' only fixes the parameter's type.
        myCommand.Parameters("@PymntVouchID").Direction = ParameterDirection.Output
        Try
            myConnection.Open()
            ' ExecuteScalar's own result is ignored; the value arrives through the output
            ' parameter, which is filled once the command has run.
            myCommand.ExecuteScalar()
            PymntVouchID = myCommand.Parameters("@PymntVouchID").Value
            Return PymntVouchID
        Catch ex As Exception
        Finally
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Lists voucher dates as dd-mm-yyyy text (style 105) for one company and branch in one ID
    ''' range. The lower-range query uses DISTINCT, so each date appears once. The upper-range query
    ''' returns one row per voucher, so a date repeats once for each voucher on it. Ordering uses
    ''' the converted text, so rows sort by day-of-month digits first, then month, then year.
    ''' </summary>
    Public Shared Function DtRecVouchByDate(ByVal IsExternalSupplier As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim mytable As New DataTable
        Dim myDataAdapter As New SqlDataAdapter
        myCommand.Connection = myConnection
        If IsExternalSupplier = False Then
            myCommand.CommandText = "SELECT   DISTINCT  CONVERT(nvarchar(50),Pymnt_Vouch_Date,105 )as PymntVouchDate " & _
                                    " FROM      Payment_Vouchers WHERE CompID = @CompID and BranchID = @BranchID  and  Pymnt_Vouch_ID < 100000 " & _
                                    " ORDER BY PymntVouchDate asc"
        Else
            myCommand.CommandText = "SELECT    CONVERT(nvarchar(50),Pymnt_Vouch_Date,105 )as  PymntVouchDate " & _
                                    " FROM      Payment_Vouchers WHERE CompID = @CompID and BranchID = @BranchID and Pymnt_Vouch_ID >= 100000  ORDER BY PymntVouchDate asc"
        End If
        myDataAdapter.SelectCommand = myCommand
        ' Parameters are added after the adapter takes the command. This works because the adapter
        ' holds the same command object, which runs only at Fill.
        myCommand.Parameters.AddWithValue("@CompID", CompID)
        myCommand.Parameters.AddWithValue("@BranchID", BranchID)
        myDataAdapter.Fill(mytable)
        Try
            myConnection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
        Return mytable
    End Function
    ''' <summary>
    ''' Lists type-7 purchases between two days, with supplier, cashier, supplier invoice number and
    ''' purchase type description. The source is MasterPurchase for the lower flag and
    ''' SecMasterPurchase when IsExternalSupplier is True. A BranchID of -1 matches every branch.
    ''' Inner joins keep only purchases whose cashier exists in Users for the same branch and whose
    ''' supplier and status exist. Date is shown in style 103 (dd/mm/yyyy) and Time in style 8
    ''' (hh:mi:ss).
    ''' </summary>
    Public Shared Function ReturnPaymentCreditInformation(ByVal Driver As Integer, ByVal SDate As String, ByVal EDate As String, ByVal IsExternalSupplier As Boolean, ByVal BranchID As Integer)
        Try
            Dim sCon As New SqlConnection(ConStr)
            Dim sCom As New SqlCommand
            Dim PMADapter As New SqlDataAdapter
            sCom.Connection = sCon
            If IsExternalSupplier = False Then
                sCom.CommandText = " SELECT     MasterPurchase.Purchase_No, CONVERT(varchar, MasterPurchase.Sell_Date, 103) AS Date, CONVERT(nvarchar(15), MasterPurchase.Sell_Time, 8) AS Time, " & _
                                   "    Suppliers.Sup_Name, MasterPurchase.Paid_Value AS Payment_Value, Users.User_Full_Name AS Cashier,MasterPurchase.SupplierInvoiceNumber  " & _
                                   ",PurchaseType.PurchaseDescAr as PurchaseType , MasterPurchase.Purchase_Status_No AS StatusID " & vbCrLf & _
                                   "         FROM         MasterPurchase " & vbCrLf & _
                                   "         INNER JOIN   Users ON MasterPurchase.Cashier_No = Users.Users_ID and MasterPurchase.Branch_no=Users.BranchID " & vbCrLf & _
                                   "                             INNER JOIN    Suppliers ON MasterPurchase.Supplier_No = Suppliers.Sup_ID  " & vbCrLf & _
                                   "         inner join  PurchaseType ON PurchaseType .TypeID = MasterPurchase.Purchase_Status_No " & _
                                   " WHERE     (MasterPurchase.Purchase_type_No = 7) and (MasterPurchase.Branch_no=@BranchID or @BranchID=-1 )" & vbCrLf & _
                                   "AND (MasterPurchase.Sell_Time >= @SDate) AND  (MasterPurchase.Sell_Time <= @EDate)"
            Else
                sCom.CommandText = "  Select  SecMasterPurchase.Purchase_No, CONVERT(varchar(20),  SecMasterPurchase.Sell_Date, 103) As Date, CONVERT(nvarchar(15),  SecMasterPurchase.Sell_Time, 8) As Time, " & _
                                   "    Suppliers.Sup_Name,  SecMasterPurchase.Paid_Value As Payment_Value, Users.User_Full_Name As Cashier,  SecMasterPurchase.SupplierInvoiceNumber  " & _
                                   ", PurchaseType.PurchaseDescAr As PurchaseType ,   SecMasterPurchase.Purchase_Status_No As StatusID " & vbCrLf & _
                                   "                FROM    SecMasterPurchase " & vbCrLf & _
                                   "                INNER JOIN   Users On SecMasterPurchase.Cashier_No = Users.Users_ID and SecMasterPurchase.Branch_no=Users.BranchID " & _
                                   " INNER Join    Suppliers On SecMasterPurchase.Supplier_No = Suppliers.Sup_ID " & vbCrLf & _
                                   "                inner join   PurchaseType On PurchaseType.TypeID = SecMasterPurchase.Purchase_Status_No " & vbCrLf & _
                                   "                WHERE      (SecMasterPurchase.Purchase_type_No = 7) and (SecMasterPurchase.Branch_no=@BranchID or @BranchID=-1)      " & _
                                   " And  (SecMasterPurchase.Sell_Time >= @SDate ) And   (SecMasterPurchase.Sell_Time <= @EDate) "
            End If
            ' SDate and EDate are date text parsed in the current culture. Appending " 00:00"
            ' gives the start of SDate, and " 23:59:59" gives the last whole second of EDate, so
            ' both days are included. Text that does not parse throws. The Catch prints the
            ' message, and the function returns Nothing.
            sCom.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
            sCom.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59:59"))
            sCom.Parameters.AddWithValue("@BranchID", BranchID)
            ' -1 means every supplier; any other value appends a filter on Suppliers.Sup_ID, which
            ' the query already joins. The parameter is added only when the text uses it.
            If Driver <> -1 Then
                sCom.CommandText &= " AND (Suppliers.Sup_ID = @UserID) "
                sCom.Parameters.AddWithValue("@UserID", Driver)
            End If
            ' CommandTimeout is in seconds, so 222 replaces the 30-second default for this
            ' possibly long report.
            sCom.CommandTimeout = 222
            PMADapter.SelectCommand = sCom
            Dim PInfo As New DataTable
            PMADapter.Fill(PInfo)
            ' Disposal happens only on the success path. Fill has already opened and closed the
            ' connection itself.
            sCom.Dispose()
            sCon.Dispose()
            PMADapter.Dispose()
            Return PInfo
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Lists one supplier's vouchers between two days, with the supplier name and the payment type
    ''' description. The inner joins drop vouchers whose Paid_To or Pymnt_Vouch_Type has no match.
    ''' The query filters by neither ID range nor company or branch. Exceptions are not caught and
    ''' reach the caller.
    ''' </summary>
    Public Shared Function ReturnPaymentInformationByDate(ByVal Supplier As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Dim sCon As New SqlConnection(ConStr)
        Dim sCom As New SqlCommand
        Dim PMADapter As New SqlDataAdapter
        sCom.Connection = sCon
        sCom.CommandText = " SELECT     Payment_Vouchers.Pymnt_Vouch_ID, CONVERT(varchar(20), Payment_Vouchers.Pymnt_Vouch_Date, 103) AS PaymentDate, Payment_Vouchers.Pymnt_Vouch_Val, " & _
                           "                     Payment_Vouchers.Statment, CONVERT(varchar(20), Payment_Vouchers.Check_Date, 103) AS CheckDate, Payment_Vouchers.Deposite, Payment_Vouchers.FirstUser, " & _
                           "                    Suppliers.Sup_Name, PaymentsTypes.EDesc  FROM         Payment_Vouchers INNER JOIN " & _
                           "                    Suppliers ON Payment_Vouchers.Paid_To = Suppliers.Sup_ID INNER JOIN " & _
                           "                   PaymentsTypes ON Payment_Vouchers.Pymnt_Vouch_Type = PaymentsTypes.Pymnt_Type_ID " & _
                           " WHERE     (Suppliers.Sup_ID = @UserID) AND (Payment_Vouchers.Pymnt_Vouch_Date >= @SDate) AND (Payment_Vouchers.Pymnt_Vouch_Date <= @EDate) "

        sCom.Parameters.AddWithValue("@UserID", Supplier)
        ' Each Date is turned into text in the current culture, given a time and parsed back. When
        ' SDate and EDate carry no time part, this gives midnight of SDate and 23:59:59 of EDate.
        sCom.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
        sCom.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59:59"))
        sCom.CommandTimeout = 222
        PMADapter.SelectCommand = sCom
        Dim PInfo As New DataTable
        PMADapter.Fill(PInfo)
        sCom.Dispose()
        sCon.Dispose()
        PMADapter.Dispose()
        Return PInfo
    End Function
    ''' <summary>
    ''' Lists vouchers in one ID range for one company between two days, joined to supplier name,
    ''' payment type description and the full name of the user who entered them. A BranchID of -1
    ''' covers all branches. The Users join also requires the same company and branch, so a voucher
    ''' whose UserName has no matching user there is left out.
    ''' </summary>
    Public Shared Function ReturnPaymentInformation(ByVal Supplier As Integer, ByVal FromDate As String, ByVal ToDate As String, ByVal IsExternalSupplier As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim sCon As New SqlConnection(ConStr)
        Dim sCom As New SqlCommand
        Dim PMADapter As New SqlDataAdapter
        sCom.Connection = sCon
        Dim PInfoQuery As String
        If IsExternalSupplier = False Then
            PInfoQuery = " SELECT     Payment_Vouchers.Pymnt_Vouch_ID, CONVERT(varchar(20), Payment_Vouchers.Pymnt_Vouch_Date, 103) AS PaymentDate, Payment_Vouchers.Pymnt_Vouch_Val, " & _
                                 "                     Payment_Vouchers.Statment, CONVERT(varchar(20), Payment_Vouchers.Check_Date, 103) AS CheckDate, Payment_Vouchers.Deposite, Payment_Vouchers.FirstUser, " & _
                                 "                    Suppliers.Sup_Name, PaymentsTypes.EDesc,Payment_Vouchers.Pymnt_Time, Users.User_Full_Name  FROM         Payment_Vouchers " & vbCrLf & _
                                 "INNER JOIN  Suppliers ON Payment_Vouchers.Paid_To = Suppliers.Sup_ID " & vbCrLf & _
                                 "INNER JOIN PaymentsTypes ON Payment_Vouchers.Pymnt_Vouch_Type = PaymentsTypes.Pymnt_Type_ID " & vbCrLf & _
                                 "INNER JOIN Users ON Payment_Vouchers.UserName = Users.Users_ID AND Payment_Vouchers.CompID =Users.CompID and Payment_Vouchers.BranchID=Users.BranchID " & _
                                 " WHERE    Payment_Vouchers.Pymnt_Vouch_Date Between @FromDate AND @ToDate AND Payment_Vouchers.Pymnt_Vouch_ID < 100000" & vbCrLf & _
                                 "AND Payment_Vouchers.CompID = @CompID and (Payment_Vouchers.BranchID=@BranchID or @BranchID=-1)" & vbCrLf
        Else
            PInfoQuery = " SELECT     Payment_Vouchers.Pymnt_Vouch_ID, CONVERT(varchar(20), Payment_Vouchers.Pymnt_Vouch_Date, 103) AS PaymentDate, Payment_Vouchers.Pymnt_Vouch_Val, " & _
                                 "                     Payment_Vouchers.Statment, CONVERT(varchar(20), Payment_Vouchers.Check_Date, 103) AS CheckDate, Payment_Vouchers.Deposite, Payment_Vouchers.FirstUser, " & _
                                 "                    Suppliers.Sup_Name, PaymentsTypes.EDesc,Payment_Vouchers.Pymnt_Time, Users.User_Full_Name  FROM         Payment_Vouchers " & vbCrLf & _
                                 "INNER JOIN  Suppliers ON Payment_Vouchers.Paid_To = Suppliers.Sup_ID " & vbCrLf & _
                                 "INNER JOIN   PaymentsTypes ON Payment_Vouchers.Pymnt_Vouch_Type = PaymentsTypes.Pymnt_Type_ID " & vbCrLf & _
                                 "INNER JOIN Users ON Payment_Vouchers.UserName = Users.Users_ID AND Payment_Vouchers.CompID =Users.CompID and Payment_Vouchers.BranchID=Users.BranchID " & _
                                 " WHERE    Payment_Vouchers.Pymnt_Vouch_Date Between @FromDate AND @ToDate AND Payment_Vouchers.Pymnt_Vouch_ID >= 100000   " & vbCrLf & _
                                 "AND Payment_Vouchers.CompID = @CompID and ( Payment_Vouchers.BranchID=@BranchID  or @BranchID=-1)" & vbCrLf
        End If

        ' CDate parses the text in the current culture, and .Date drops any time. BETWEEN then
        ' runs from midnight of FromDate to midnight of ToDate, both ends included.
        sCom.Parameters.AddWithValue("@FromDate", CDate(FromDate).Date)
        sCom.Parameters.AddWithValue("@ToDate", CDate(ToDate).Date)
        sCom.Parameters.AddWithValue("@CompID", CompID)
        sCom.Parameters.AddWithValue("@BranchID", BranchID)
        ' -1 leaves suppliers unfiltered. The base query ends in vbCrLf, which keeps the appended
        ' AND apart from the preceding parenthesis.
        If Supplier <> -1 Then
            PInfoQuery &= "AND (Suppliers.Sup_ID = @UserID)"
            sCom.Parameters.AddWithValue("@UserID", Supplier)
        End If
        ' CommandText is assigned only after the optional filter is appended, so the command
        ' carries the finished query.
        sCom.CommandText = PInfoQuery
        sCom.CommandTimeout = 222
        PMADapter.SelectCommand = sCom
        Dim PInfo As New DataTable
        PMADapter.Fill(PInfo)
        sCom.Dispose()
        sCon.Dispose()
        PMADapter.Dispose()
        Return PInfo
    End Function
    ''' <summary>
    ''' For the lower flag, returns one row with SUM(Paid_Value) of type-7 purchases in
    ''' MasterPurchase between the two days. For the upper flag, it returns one Paid row per
    ''' matching purchase in SecMasterPurchase, with no sum. BranchID -1 means every branch, and
    ''' Driver -1 means every supplier. With no matches, the lower query gives one row holding
    ''' DBNull, and the upper query gives no rows.
    ''' </summary>
    Public Shared Function ReturnTotalPaymentVoucher(ByVal Driver As Integer, ByVal SDate As Date, ByVal EDate As Date, ByVal IsExternalSupplier As Boolean, ByVal BranchID As Integer)
        Dim sCon As New SqlConnection(ConStr)
        Dim sCom As New SqlCommand
        Dim da As New SqlDataAdapter
        sCom.Connection = sCon
        If IsExternalSupplier = False Then
            sCom.CommandText = "SELECT SUM(Paid_Value) AS Paid FROM MasterPurchase WHERE  (Sell_Date >= @SDate) AND (Sell_Date <= @EDate) AND (Purchase_type_No = 7) AND (Branch_No=@BranchID or @BranchID=-1)"
        Else
            sCom.CommandText = "SELECT Paid_Value AS Paid FROM SecMasterPurchase WHERE  (Sell_Date >= @SDate) AND (Sell_Date <= @EDate) AND (Purchase_type_No = 7) AND (Branch_No=@BranchID or @BranchID=-1)"
        End If
        sCom.Parameters.AddWithValue("@SDate", Convert.ToDateTime(SDate & " 00:00"))
        ' " 23:59" makes the end bound 23:59:00 of EDate, so Sell_Date values in that day's final
        ' minute fall outside.
        sCom.Parameters.AddWithValue("@EDate", Convert.ToDateTime(EDate & " 23:59"))
        sCom.Parameters.AddWithValue("@BranchID", BranchID)
        If Driver <> -1 Then
            ' The filter uses Supplier_No directly, because this query does not join Suppliers.
            sCom.CommandText &= " AND (Supplier_No = @Supplier_No) "
            sCom.Parameters.AddWithValue("@Supplier_No", Driver)
        End If

        sCom.CommandTimeout = 222
        da.SelectCommand = sCom
        Dim dt As New DataTable
        da.Fill(dt)
        sCom.Dispose()
        sCon.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Sums every voucher value paid to one supplier across both ID ranges and all companies and
    ''' branches. The aggregate always yields one row, and its Value is DBNull when the supplier has
    ''' no vouchers.
    ''' </summary>
    Public Shared Function ReturnTotalDeposite(ByVal Supplier As Integer)
        Dim sCon As New SqlConnection(ConStr)
        Dim sCom As New SqlCommand
        Dim da As New SqlDataAdapter
        sCom.Connection = sCon
        sCom.CommandText = " SELECT     SUM(Pymnt_Vouch_Val) AS Value " & _
                           " FROM         Payment_Vouchers " & _
                           " WHERE     (Paid_To = @Supplier) "
        sCom.Parameters.AddWithValue("@Supplier", Supplier)
        sCom.CommandTimeout = 222
        da.SelectCommand = sCom
        Dim dt As New DataTable
        da.Fill(dt)
        sCom.Dispose()
        sCon.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Sums voucher values in one ID range for one company and branch between SDate and EDate,
    ''' optionally for one supplier. In the lower range, isnull turns an empty sum into 0. In the
    ''' upper range, an empty sum comes back as DBNull in the single row.
    ''' </summary>
    Public Shared Function ReturnPaymentTotalDepositeByDate(ByVal Supplier As String, ByVal SDate As Date, ByVal EDate As Date, ByVal IsExternalSupplier As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim sCon As New SqlConnection(ConStr)
        Dim sCom As New SqlCommand
        Dim da As New SqlDataAdapter
        sCom.Connection = sCon
        If IsExternalSupplier = False Then
            sCom.CommandText = " SELECT    isnull( SUM(Pymnt_Vouch_Val),0) AS Value " & _
                               " FROM Payment_Vouchers  " & _
                               " WHERE (Paid_To = ISNULL(@Supplier,Paid_To)) AND (Payment_Vouchers.Pymnt_Vouch_Date >= @SDate) " & vbCrLf & _
                               "AND (Payment_Vouchers.Pymnt_Vouch_Date <= @EDate) And Pymnt_Vouch_ID < 100000   " & _
                                    " AND Payment_Vouchers.CompID = @CompID and Payment_Vouchers.BranchID=@BranchID "
        Else
            sCom.CommandText = " SELECT SUM(Pymnt_Vouch_Val) AS Value " & _
                               " FROM Payment_Vouchers  " & _
                               " WHERE (Paid_To = ISNULL(@Supplier,Paid_To)) AND (Payment_Vouchers.Pymnt_Vouch_Date >= @SDate) " & vbCrLf & _
                               "AND (Payment_Vouchers.Pymnt_Vouch_Date <= @EDate) And Pymnt_Vouch_ID > = 100000  " & _
                                    " AND Payment_Vouchers.CompID = @CompID and Payment_Vouchers.BranchID=@BranchID "
        End If

        sCom.Parameters.AddWithValue("@CompID", CompID)
        sCom.Parameters.AddWithValue("@BranchID", BranchID)
        ' Supplier is a String compared with the number -1, so Visual Basic converts it to a
        ' number first; text that is not numeric throws here. For "-1", DBNull is sent, which
        ' disables the supplier filter through ISNULL.
        If Supplier <> -1 Then
            sCom.Parameters.AddWithValue("@Supplier", Supplier)
        Else
            sCom.Parameters.AddWithValue("@Supplier", DBNull.Value)
        End If
        ' The dates are sent as given, with no time widening. A voucher dated later than EDate's
        ' exact time on the same day falls outside the range.
        sCom.Parameters.AddWithValue("@SDate", SDate)
        sCom.Parameters.AddWithValue("@EDate", EDate)
        sCom.CommandTimeout = 222
        da.SelectCommand = sCom
        Dim dt As New DataTable
        da.Fill(dt)
        sCom.Dispose()
        sCon.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the BankAcc value stored for one bank branch. The branch is matched on
    ''' Bank_Branch_ID together with Bank_No. An empty table means that pair does not exist.
    ''' </summary>
    Public Shared Function GetBankAcc(ByVal BranchNo As Integer, ByVal BankNo As Integer) As DataTable
        Dim sCon As New SqlConnection(ConStr)
        Dim sCom As New SqlCommand
        Dim SPDADapter As New SqlDataAdapter
        sCom.Connection = sCon
        sCom.CommandText = " SELECT     BankAcc " & _
                           " FROM BankBranches" & _
                           " WHERE   (Bank_Branch_ID =@BranchNo) AND (Bank_No = @BankNo)"
        sCom.Parameters.AddWithValue("@BranchNo", BranchNo)
        sCom.Parameters.AddWithValue("@BankNo", BankNo)
        sCom.CommandTimeout = 222
        SPDADapter.SelectCommand = sCom
        Dim SPInfo As New DataTable
        SPDADapter.Fill(SPInfo)
        sCom.Dispose()
        sCon.Dispose()
        SPDADapter.Dispose()
        Return SPInfo
    End Function
    ''' <summary>
    ''' Totals Paid_Value of type-7 purchases for one company, across all dates. The lower flag
    ''' reads MasterPurchase rows with ShowUnbiddenValue = 0, and the upper flag reads
    ''' SecMasterPurchase rows with ShowUnbiddenValue = 1. BranchID -1 covers all branches, and
    ''' Driver -1 covers all suppliers. The Users, Suppliers and PurchaseType inner joins leave out
    ''' any purchase without a match in each. Exceptions are not caught.
    ''' </summary>
    Public Shared Function ReturnAllPaymentCreditInformation(ByVal Driver As Integer, ByVal IsExternalSupplier As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As Double
        Dim sCon As New SqlConnection(ConStr)
        Dim sCom As New SqlCommand
        Dim SPDADapter As New SqlDataAdapter
        sCom.Connection = sCon
        If IsExternalSupplier = False Then
            sCom.CommandText = " SELECT     sum(MasterPurchase.Paid_Value)   AS Payment_Value " & _
            " FROM MasterPurchase " & vbCrLf & _
            "                                      INNER JOIN    Users ON MasterPurchase.Cashier_No = Users.Users_ID  AND MasterPurchase.Company_No = Users.CompID and MasterPurchase.Branch_No=Users.BranchID" & vbCrLf & _
            "                                      INNER JOIN  Suppliers ON MasterPurchase.Supplier_No = Suppliers.Sup_ID  " & vbCrLf & _
            "                                      inner join  PurchaseType ON PurchaseType .TypeID = MasterPurchase.Purchase_Status_No " & _
             " WHERE     (MasterPurchase.Purchase_type_No = 7) and ShowUnbiddenValue = 0  " & vbCrLf & _
            "AND MasterPurchase.Company_No = @CompID and (MasterPurchase.Branch_No=@BranchID or @BranchID =-1 )" & vbCrLf
        Else
            sCom.CommandText = " SELECT sum(SecMasterPurchase.Paid_Value) AS Payment_Value " & vbCrLf & _
                                "FROM    SecMasterPurchase " & vbCrLf & _
                                "INNER JOIN    Users ON SecMasterPurchase.Cashier_No = Users.Users_ID AND SecMasterPurchase.Company_No = Users.CompID and SecMasterPurchase.Branch_No=Users.BranchID" & vbCrLf & _
                                "INNER JOIN    Suppliers ON SecMasterPurchase.Supplier_No = Suppliers.Sup_ID " & vbCrLf & _
                                "inner join  PurchaseType ON PurchaseType .TypeID = SecMasterPurchase.Purchase_Status_No " & _
 " WHERE     (SecMasterPurchase.Purchase_type_No = 7)  AND ShowUnbiddenValue = 1    " & vbCrLf & _
                                "AND SecMasterPurchase.Company_No = @CompID and (SecMasterPurchase.Branch_No=@BranchID or @BranchID =-1 )" & vbCrLf
        End If
        sCom.Parameters.AddWithValue("@CompID", CompID)
        sCom.Parameters.AddWithValue("@BranchID", BranchID)
        ' The base query ends in vbCrLf, so the appended supplier condition stays a separate
        ' clause.
        If Driver <> -1 Then
            sCom.CommandText &= " AND (Suppliers.Sup_ID = @UserID) "
            sCom.Parameters.AddWithValue("@UserID", Driver)
        End If
        sCom.CommandTimeout = 222
        SPDADapter.SelectCommand = sCom
        Dim SPInfo As New DataTable
        SPDADapter.Fill(SPInfo)
        sCom.Dispose()
        sCon.Dispose()
        SPDADapter.Dispose()
        ' An aggregate without GROUP BY always returns exactly one row, so Rows(0) exists. Its
        ' value is DBNull when nothing matched, and that becomes 0. Otherwise the sum is rounded
        ' to three decimals; for example, 125.4567 becomes 125.457.
        If IsDBNull(SPInfo.Rows(0)("Payment_Value")) Then
            Return 0
        Else
            Return Math.Round(SPInfo.Rows(0)("Payment_Value"), 3)
        End If
    End Function
    ''' <summary>
    ''' Sums voucher values over all dates in one ID range for one company. BranchID -1 covers all
    ''' branches, and a Supplier of -1 covers all suppliers through the same ISNULL test as
    ''' ReturnPaymentTotalDepositeByDate. Supplier is a String converted to a number for the -1
    ''' check, so non-numeric text throws. The result is rounded to three decimals, or 0 when the
    ''' single aggregate row holds DBNull.
    ''' </summary>
    Public Shared Function ReturnPaymentAllTotalDepositeByDate(ByVal Supplier As String, ByVal IsExternalSupplier As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As Double
        Dim sCon As New SqlConnection(ConStr)
        Dim sCom As New SqlCommand
        Dim da As New SqlDataAdapter
        sCom.Connection = sCon
        If IsExternalSupplier = False Then
            sCom.CommandText = " SELECT     SUM(Pymnt_Vouch_Val) AS Value " & _
                                " FROM         Payment_Vouchers  " & _
                                " WHERE (Paid_To = ISNULL(@Supplier,Paid_To))  And Pymnt_Vouch_ID < 100000  AND Payment_Vouchers.CompID = @CompID and (Payment_Vouchers.BranchID=@BranchID or @BranchID = -1 )  "
        Else
            sCom.CommandText = " SELECT     SUM(Pymnt_Vouch_Val) AS Value " & _
                               " FROM         Payment_Vouchers  " & _
                               " WHERE (Paid_To = ISNULL(@Supplier,Paid_To)) And Pymnt_Vouch_ID > = 100000 AND Payment_Vouchers.CompID = @CompID and (Payment_Vouchers.BranchID=@BranchID  or @BranchID = -1 )  "
        End If
        sCom.Parameters.AddWithValue("@CompID", CompID)
        sCom.Parameters.AddWithValue("@BranchID", BranchID)
        If Supplier <> -1 Then
            sCom.Parameters.AddWithValue("@Supplier", Supplier)
        Else
            sCom.Parameters.AddWithValue("@Supplier", DBNull.Value)
        End If
        sCom.CommandTimeout = 222
        da.SelectCommand = sCom
        Dim dt As New DataTable
        da.Fill(dt)
        sCom.Dispose()
        sCon.Dispose()
        da.Dispose()
        ' SUM without GROUP BY gives one row even with no vouchers, so Rows(0) is always present
        ' here.
        If IsDBNull(dt.Rows(0)("Value")) Then
            Return 0
        Else
            Return Math.Round(dt.Rows(0)("Value"), 3)
        End If
    End Function
    ''' <summary>
    ''' Returns each distinct year that has vouchers in the chosen ID range, across all companies
    ''' and branches. The year number comes back under the alias Exp_Date, in no guaranteed order
    ''' since the query has no ORDER BY. Fill opens and closes the connection itself.
    ''' </summary>
    Public Shared Function SelectAllPaymentVoucherYear(ByVal IsExternalSupplier As Boolean) As DataTable
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim myTable As New DataTable
        Dim myDataAdapter As New SqlDataAdapter
        myCommand.Connection = myConnection
        If IsExternalSupplier = False Then
            myCommand.CommandText = "SELECT DISTINCT Year( Pymnt_Vouch_Date)AS Exp_Date FROM dbo.Payment_Vouchers  WHERE Pymnt_Vouch_ID < 100000"
        Else
            myCommand.CommandText = "SELECT DISTINCT Year( Pymnt_Vouch_Date)AS Exp_Date FROM dbo.Payment_Vouchers  WHERE Pymnt_Vouch_ID > = 100000"
        End If
        myDataAdapter.SelectCommand = myCommand
        myDataAdapter.Fill(myTable)
        Return myTable
    End Function
    ''' <summary>
    ''' Fetches one voucher by ID alone, with no company or branch filter. The date is returned
    ''' under the alias RecVouchDate, and UserName and Pymnt_Time are included, which
    ''' SelectPymntVouchInformations_ByID does not return. RecVouchID has no declared type, so its
    ''' SQL type follows its runtime value.
    ''' </summary>
    Public Shared Function getPaymentVoucherDataByID(ByVal RecVouchID) As DataTable
        Dim myConnection As New SqlConnection(ConStr)
        Dim myCommand As New SqlCommand
        Dim myTable As New DataTable
        Dim myDataAdapter As New SqlDataAdapter
        myCommand.Connection = myConnection
        myCommand.CommandText = "SELECT     Pymnt_Vouch_Date AS RecVouchDate, Paid_To, Pymnt_Vouch_Val, Statment, Pymnt_Vouch_Type, " & _
                                "           Bank_No, BankBrch_No, Check_No, Check_Date, Deposite, FirstUser, Visibility,UserName,Pymnt_Time  FROM      Payment_Vouchers  " & _
                                " WHERE     (Pymnt_Vouch_ID = @Payment_Voucher_ID)"
        myCommand.Parameters.AddWithValue("@Payment_Voucher_ID", RecVouchID)
        myDataAdapter.SelectCommand = myCommand
        myDataAdapter.Fill(myTable)
        Try
            myConnection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
        Return myTable
    End Function
    ''' <summary>
    ''' Returns the largest Check_No stored for one bank and bank branch through an output
    ''' parameter, or 0 when none exists. Any exception, from opening, executing or converting the
    ''' value to Integer, is swallowed, and the function then ends with Integer's default of 0.
    ''' </summary>
    Public Shared Function Get_LstCheck_No(BankNo As Integer, BranchNo As Integer) As Integer
        Dim strCheck_No As Integer
        Dim strConn As New SqlConnection(ConStr)
        Dim strcomm As New SqlCommand
        strcomm.CommandType = CommandType.Text
        strcomm.CommandText = "Select @LastCheckNo = ISNULL(Max(Check_No),0) From Payment_Vouchers WHERE Bank_No =@BankNo and BankBrch_No=@BranchNo"
        Try
            strConn.Open()
            ' The connection is attached after Open. This order works because both steps happen
            ' before ExecuteScalar runs the command.
            strcomm.Connection = strConn
            strcomm.Parameters.AddWithValue("@BankNo", BankNo)
            strcomm.Parameters.AddWithValue("@BranchNo", BranchNo)
            strcomm.Parameters.AddWithValue("@LastCheckNo", strCheck_No)
            ' Output direction lets the server write the maximum back; the initial 0 only sets the
            ' parameter's type.
            strcomm.Parameters("@LastCheckNo").Direction = ParameterDirection.Output
            strcomm.ExecuteScalar()
            ' The output value is converted to Integer here. A Check_No maximum that is not a
            ' whole number makes this line throw, and the function returns 0.
            strCheck_No = strcomm.Parameters("@LastCheckNo").Value
            Return strCheck_No
        Catch ex As Exception

        End Try
    End Function
End Class
