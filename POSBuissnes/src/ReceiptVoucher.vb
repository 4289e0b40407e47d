Imports POSDataAccess
Imports Newtonsoft.Json
''' <summary>
''' Receipt voucher fields exposed read-only. Most members are shared and hand their arguments
''' straight to ReceiptVoucherData.
''' </summary>
Public Class ReceiptVoucher
    ''' <summary>
    ''' Each backing field below has only a getter, so code outside the class cannot change it.
    ''' SaveReceiptVoucher reads these fields directly, not the properties, and sends them to the
    ''' data layer.
    ''' </summary>
    Private _RecVouchID As Integer
    ReadOnly Property RecVouchID() As Integer
        Get
            Return _RecVouchID
        End Get
    End Property

    Private _RecVouchDate As Date
    ReadOnly Property RecVouchDate() As Date
        Get
            Return _RecVouchDate
        End Get
    End Property

    Private _ReceiptFrom As Integer
    ReadOnly Property ReceiptFrom() As Integer
        Get
            Return _ReceiptFrom
        End Get
    End Property

    Private _RecVouchVal As Double
    ReadOnly Property RecVouchVal() As Double
        Get
            Return _RecVouchVal
        End Get
    End Property

    Private _Statment As String
    ReadOnly Property Statment() As String
        Get
            Return _Statment
        End Get
    End Property

    Private _RecVouchType As Integer
    ReadOnly Property RecVouchType() As Integer
        Get
            Return _RecVouchType
        End Get
    End Property

    Private _BankNo As Integer
    ReadOnly Property BankNo() As Integer
        Get
            Return _BankNo
        End Get
    End Property

    ''' <summary>
    ''' The check number is kept as text. SaveReceiptVoucher passes this String field itself to the
    ''' data layer.
    ''' </summary>
    Private _CheckNo As String
    ReadOnly Property CheckNo() As Integer
        Get
            Return _CheckNo
        End Get
    End Property

    Private _CheckDate As Date
    ReadOnly Property CheckDate() As Date
        Get
            Return _CheckDate
        End Get
    End Property


    ''' <summary>
    ''' No return type is declared, so the result comes back as Object. PrintCrystalReport.r_CompID
    ''' and r_BranchID are read at call time, so the same year can give different rows if those
    ''' shared values change between calls.
    ''' </summary>
    Shared Function getReceiptVoucherYear(ByVal V_Year As Integer)
        Return ReceiptVoucherData.getReceiptVoucherYear(V_Year, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Year and month are passed on unchecked, so any range rule, such as a month from 1 to 12,
    ''' lies with the data layer. Company and branch come from PrintCrystalReport, as in
    ''' getReceiptVoucherYear.
    ''' </summary>
    Shared Function MonthReceipts(ByVal v_Year As Integer, ByVal v_month As Integer)
        Return ReceiptVoucherData.MonthReceipts(v_Year, v_month, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The whole DateTime is handed over, time of day included. Whether the time part narrows the
    ''' match is left to ReceiptVoucherData.
    ''' </summary>
    Shared Function YearMonthDayReceipts(ByVal ReceiptDate As DateTime)
        Return ReceiptVoucherData.YearMonthDayReceipts(ReceiptDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Argument order must match the data layer call below. The ID comes first here but near the
    ''' end in ModifyUser, and neighbouring parameters share types, so a swap would still compile.
    ''' </summary>
    Function AddReceiptVoucher(ByVal RecVouchID As Integer, ByVal RecVouchDate As Date, ByVal ReceiptFrom As Integer, _
                               ByVal RecVouchVal As Double, ByVal Statment As String, ByVal RecVouchType As Integer, ByVal BankNo As Integer, _
                               ByVal BankBrchNo As Integer, ByVal CheckNo As String, ByVal CheckDate As Date, ByVal Deposite As Boolean, _
                               ByVal FirstUser As Boolean, ByRef visibility As Boolean, ByVal ToPoint As Boolean, ByVal PosNo As String,
                               ByVal UserNo As String, ByVal IsPremiums As Boolean)
        ' No instance field is read or set, so this instance method behaves the same on any
        ' object. visibility is ByRef here, but a value set by the data layer reaches the caller
        ' only if its parameter is also ByRef. Company and branch are appended after IsPremiums.
        Return ReceiptVoucherData.AddReceiptVoucher(RecVouchID, RecVouchDate, ReceiptFrom, RecVouchVal, Statment, RecVouchType, BankNo, BankBrchNo, CheckNo, CheckDate, Deposite, FirstUser, visibility, ToPoint, PosNo, UserNo, IsPremiums, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' RecVouchID selects the row to change and sits after visibility, unlike AddReceiptVoucher.
    ''' </summary>
    Function ModifyUser(ByVal RecVouchDate As Date, _
                        ByVal ReceiptFrom As Integer, ByVal RecVouchVal As Double, ByVal Statment As String, ByVal RecVouchType As Integer, ByVal BankNo As Integer, _
                        ByVal BankBrchNo As Integer, ByVal CheckNo As String, ByVal CheckDate As Date, ByVal Deposite As Boolean, _
                        ByVal FirstUser As Boolean, ByRef visibility As Boolean, ByVal RecVouchID As Integer, ByVal ToPoint As Boolean, ByVal PosNo As String,
                         ByVal UserNo As String, ByVal IsPremiums As Boolean)

        ' This has the same pass-through shape as AddReceiptVoucher: company and branch from
        ' PrintCrystalReport go last, and no instance field is used.
        Return ReceiptVoucherData.ModifyUser(RecVouchDate, ReceiptFrom, RecVouchVal, Statment, RecVouchType, BankNo, BankBrchNo, CheckNo, CheckDate, Deposite, FirstUser, visibility, RecVouchID, ToPoint, PosNo, UserNo, IsPremiums, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' RecVouchID has no type and so is Object. The value reaches the data layer unconverted, so
    ''' both the string "15" and the Integer 15 are accepted at this level.
    ''' </summary>
    Shared Function getReceiptVoucherDataByID(ByVal RecVouchID) As DataTable
        Return ReceiptVoucherData.getReceiptVoucherDataByID(RecVouchID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' This call does not pass PrintCrystalReport.r_CompID or r_BranchID, so any narrowing by
    ''' company or branch must come from the data layer itself.
    ''' </summary>
    Shared Function GetCustomers() As DataTable
        Return ReceiptVoucherData.GetCustomers()
    End Function

    Shared Function GetBanksName() As DataTable
        Return ReceiptVoucherData.GetBanksName()
    End Function
    ''' <summary>
    ''' BankID is Object, as no type is given, and is passed on unchanged.
    ''' </summary>
    Shared Function GetBankBranchName(ByVal BankID) As DataTable
        Return ReceiptVoucherData.GetBankBranchName(BankID)
    End Function
    ''' <summary>
    ''' The Boolean comes straight from the data layer. cust is Object and is not converted here.
    ''' </summary>
    Shared Function checkCustomerExistance(ByVal cust) As Boolean
        Return ReceiptVoucherData.checkCustomerExistance(cust)
    End Function
    Shared Function GetCustomerNameByID() As DataTable
        Return ReceiptVoucherData.GetCustomerNameByID()
    End Function
    ''' <summary>
    ''' CustName is passed as given, with no trimming and no wildcard added at this level.
    ''' </summary>
    Shared Function getCustNameByLetters(ByVal CustName) As DataTable
        Return ReceiptVoucherData.getCustNameByLetters(CustName)
    End Function
    ''' <summary>
    ''' Unlike getReceiptVoucherDataByID, no company or branch is passed with the ID.
    ''' </summary>
    Shared Function checkRecVouchExistance(ByVal RecVochID) As Boolean
        Return ReceiptVoucherData.checkRecVouchExistance(RecVochID)
    End Function
    Shared Function getRecVouchDate() As DataTable
        ' The data layer name differs only in letter case. VB name lookup ignores case, so
        ' getrecvoucherDate resolves to the same member however it is cased.
        Return ReceiptVoucherData.getrecvoucherDate()
    End Function
    Shared Function getRecVouchInfoByDate() As DataTable
        Return ReceiptVoucherData.getRecVouchInfoByDate()
    End Function
    Shared Function GetAllRecVouchInfo() As DataTable
        Return ReceiptVoucherData.GetAllRecVouchInfo(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Shared Function DtRecVouchByDate() As DataTable
        Return ReceiptVoucherData.DtRecVouchByDate(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' The declared Integer return makes VB convert the data layer's result. A result that cannot
    ''' be converted to Integer throws InvalidCastException here.
    ''' </summary>
    Shared Function SelectLastSrl_ReceiptVouch() As Integer
        Return ReceiptVoucherData.SelectLastSrl_ReceiptVouch(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Function SaveReceiptVoucher()
        ' This calls the nine-argument AddReceiptVoucher with the backing fields. BankBrchNo,
        ' Deposite, FirstUser, visibility, ToPoint, PosNo, UserNo, IsPremiums, company and branch
        ' are not sent, and the fields must already hold the voucher's data.
        Return ReceiptVoucherData.AddReceiptVoucher(_RecVouchID, _RecVouchDate, _ReceiptFrom, _RecVouchVal, _Statment, _RecVouchType, _BankNo, _CheckNo, _CheckDate)
    End Function
    Shared Function GetAll_ReceiptVoucherInformations() As DataSet
        ' This returns a DataSet rather than a DataTable. Neither this method nor the by-ID
        ' variant below passes company or branch.
        Return ReceiptVoucherData.SelectAll_ReceiptVouchInformations()
    End Function
    Shared Function GetReceiptVoucherInformations_ByID(ByVal RecVouchID As Integer) As DataSet
        Return ReceiptVoucherData.SelectReceiptVouchInformations_ByID(RecVouchID)
    End Function

    ''' <summary>
    ''' Same query as SelectLastSrl_ReceiptVouch; both names return the same value.
    ''' </summary>
    Shared Function GetLastSrl_ReceiptVoucher() As Integer
        Return ReceiptVoucherData.SelectLastSrl_ReceiptVouch(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' With ShowAllCustomers False, only customers with an invoice of payment type 7 are listed.
    ''' With IsDetails also False, they must also have an unpaid premium row (Payback = 0). DISTINCT
    ''' keeps a customer with many such invoices to one row.
    ''' </summary>
    Public Shared Function ReturnCustomerName(ByVal ShowAllCustomers As Boolean,
Optional ByVal IsDetails As Boolean = True)
        ' The connection is never opened here because Fill opens and closes it itself.
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataAdapter As New SqlClient.SqlDataAdapter
        objCommand.Connection = objConnection
        ' ShowAllCustomers is tested first, so when it is True the value of IsDetails makes no
        ' difference to the query.
        If ShowAllCustomers = False Then
            If IsDetails = True Then
                objCommand.CommandText = "SELECT     DISTINCT Customers.Cust_Name, Customers.Cust_ID FROM Customers INNER JOIN MasterInvoice ON Customers.Cust_ID = MasterInvoice.Customer_No " &
                    "WHERE  MasterInvoice.payment_type_No = 7"
            Else
                objCommand.CommandText = "SELECT DISTINCT Customers.Cust_Name, Customers.Cust_ID FROM  Tbl_SlavePremium INNER JOIN " &
                                         "Customers INNER JOIN MasterInvoice ON Customers.Cust_ID =MasterInvoice.Customer_No ON Tbl_SlavePremium.MasterID =Customers.Cust_ID WHERE(MasterInvoice.payment_type_No = 7) And (Tbl_SlavePremium.Payback = 0)"
            End If
        Else
            ' Customer 1 is always left out of the full list.
            objCommand.CommandText = "SELECT     Customers.Cust_Name, Customers.Cust_ID FROM Customers where Customers.Cust_ID  <> 1  "
        End If
        ' Timeout is in seconds; long reports need more than the 30-second default.
        objCommand.CommandTimeout = 222
        ' The adapter runs the command built above, and Fill below uses that command's connection.
        objDataAdapter.SelectCommand = objCommand
        Dim DT As New DataTable
        objDataAdapter.Fill(DT)
        ' The three objects are disposed one by one after Fill has returned. The filled DataTable
        ' holds its own rows and does not depend on them.
        objCommand.Dispose()
        objConnection.Dispose()
        objDataAdapter.Dispose()
        ' The function declares no return type, so callers receive this DataTable as Object.
        Return DT
    End Function

    Public Shared Function ReturnCreditInformation(ByVal Driver As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Return ReceiptVoucherData.ReturnCreditInformation(Driver, SDate, EDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function ReturnReceiptInformation(ByVal Customer As Integer, ByVal FromDate As String, ByVal ToDate As String)
        Return ReceiptVoucherData.ReturnReceiptInformation(Customer, FromDate, ToDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Lists instalment receipts between two dates, for one customer or, with Customer 0, for all
    ''' customers.
    ''' </summary>
    Public Shared Function ReturnReceiptInformationIsPremium(ByVal Customer As Integer, ByVal FromDate As String, ByVal ToDate As String)
        ' Any exception, including a date string CDate cannot parse, is caught below and the
        ' function returns Nothing. Callers must test for Nothing rather than for an empty table.
        Try
            ' A new connection is built from the shared ConStr on every call, and Fill opens and
            ' closes it.
            Dim con As New SqlClient.SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.Connection = con
            ' 0 is turned into -1, the value that skips the customer filter below.
            If Customer = 0 Or IsNothing(Customer) Then
                ' With -1 the customer clause below is not appended, so rows for every customer in
                ' the date range are returned.
                Customer = -1
            End If

            ' Vouchers with Visibility 0 are still listed but show a value of 0, so column sums
            ' leave them out. Check date style 103 prints as dd/mm/yyyy text.
            Dim SQL As String = "SELECT     Receipt_Vouchers.Receipt_Voucher_ID,cast( Receipt_Vouchers.Receipt_Voucher_Date as date) AS ReceiptDate, " &
              "                     CASE WHEN Receipt_Vouchers.Visibility = 0 THEN 0 else  Receipt_Vouchers.Receipt_Voucher_Val END AS Receipt_Voucher_Val , Receipt_Vouchers.Statment, CONVERT(varchar(20), " &
        "Receipt_Vouchers.Check_Date, 103) AS CheckDate, " &
            "                     Receipt_Vouchers.Deposite, Receipt_Vouchers.FirstUser, Users.User_Full_Name, Customers.Cust_Name, " &
            "PaymentsTypes.EDesc,Customers.Cust_ID" &
            " FROM         Receipt_Vouchers LEFT JOIN " &
            "                     Users ON Users.Users_ID = Receipt_Vouchers.CashierID LEFT JOIN " &
            "                     Customers ON Receipt_Vouchers.Receipt_From = Customers.Cust_ID LEFT JOIN " &
            "                     PaymentsTypes ON PaymentsTypes.Pymnt_Type_ID = Receipt_Vouchers.Receipt_Voucher_Type " &
            "WHERE Receipt_Vouchers. IsPremium = 'True'  AND Receipt_Vouchers.Receipt_Voucher_Date Between @FromDate AND @ToDate "
            ' Both bounds are cut to midnight and BETWEEN includes both ends. With dates 01/03 to
            ' 05/03, a voucher stamped 05/03 at 10:00 lies after the upper bound.
            cmd.Parameters.AddWithValue("@FromDate", CDate(FromDate).Date)
            ' CDate reads the strings using the current culture, so the same day-month text can
            ' become two different dates on machines with different settings. .Date then drops any
            ' time of day given in the string.
            cmd.Parameters.AddWithValue("@ToDate", CDate(ToDate).Date)
            If Customer <> -1 Then
                ' The base query ends in a space, so this clause can be appended with no separator
                ' of its own.
                SQL = SQL & "AND (Receipt_Vouchers.Receipt_From = @Customer)"
                ' AddWithValue infers an int SQL parameter from the Integer value.
                cmd.Parameters.AddWithValue("@Customer", Customer)
            End If
            ' The leading space keeps ORDER BY apart from whichever clause came before it.
            SQL = SQL & " order by Customers.Cust_Name "

            ' The command text is set only after the optional clause and ORDER BY have been
            ' appended, so it is complete at this point.
            cmd.CommandText = SQL
            cmd.CommandTimeout = 222
            da.SelectCommand = cmd
            Dim DT As New DataTable
            da.Fill(DT)
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            ' This is reached only when no exception was thrown. Otherwise control falls into the
            ' empty Catch and the function ends returning Nothing.
            Return DT
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' One row per distinct cashier, customer and payment type among instalment receipts in the
    ''' range, not one row per voucher. Returns Nothing on any exception.
    ''' </summary>
    Public Shared Function ReturnReceiptCustoerIsPremium(ByVal Customer As Integer, ByVal FromDate As String, ByVal ToDate As String)
        ' The steps are the same as in ReturnReceiptInformationIsPremium and only the select list
        ' differs, so any change to the date or customer handling belongs in both methods.
        Try
            Dim con As New SqlClient.SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.Connection = con
            If Customer = 0 Or IsNothing(Customer) Then
                ' -1 leaves out the customer clause below, so all customers are listed.
                Customer = -1
            End If
            ' DISTINCT over these five columns merges vouchers that share cashier, customer and
            ' payment type. No voucher ID, date or amount is selected, so these rows carry no
            ' values to total.
            Dim SQL As String = "SELECT DISTINCT Receipt_Vouchers.FirstUser, Users.User_Full_Name, Customers.Cust_Name, PaymentsTypes.EDesc, " &
                                "Customers.Cust_ID FROM  Receipt_Vouchers LEFT JOIN " &
                                "Users ON Users.Users_ID = Receipt_Vouchers.CashierID LEFT JOIN Customers ON Receipt_Vouchers.Receipt_From = Customers.Cust_ID LEFT JOIN " &
                                "PaymentsTypes ON PaymentsTypes.Pymnt_Type_ID = Receipt_Vouchers.Receipt_Voucher_Type " &
                                "WHERE Receipt_Vouchers. IsPremium = 'True' AND Receipt_Vouchers.Receipt_Voucher_Date Between @FromDate AND @ToDate "
            ' Date handling matches the detailed list: CDate parses by culture, and .Date strips
            ' the time from each bound before BETWEEN compares them.
            cmd.Parameters.AddWithValue("@FromDate", CDate(FromDate).Date)
            cmd.Parameters.AddWithValue("@ToDate", CDate(ToDate).Date)
            If Customer <> -1 Then
                SQL = SQL & "AND (Receipt_Vouchers.Receipt_From = @Customer)"
                cmd.Parameters.AddWithValue("@Customer", Customer)
            End If
            SQL = SQL & " order by Customers.Cust_Name "

            cmd.CommandText = SQL
            cmd.CommandTimeout = 222
            da.SelectCommand = cmd
            Dim DT As New DataTable
            da.Fill(DT)
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            ' The DataTable is returned as Object, or Nothing once the Catch below has been
            ' reached.
            Return DT
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Only Driver and the two dates are passed on. Unlike ReturnCreditInformation, no company or
    ''' branch is added.
    ''' </summary>
    Public Shared Function ReturnTotalPayment(ByVal Driver As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Return ReceiptVoucherData.ReturnTotalPayment(Driver, SDate, EDate)
    End Function
    ''' <summary>
    ''' There is no date range here: the result covers whatever the data layer selects for Driver
    ''' alone.
    ''' </summary>
    Public Shared Function ReturnTotalPaymentAll(ByVal Driver As Integer)
        Return ReceiptVoucherData.ReturnTotalPaymentAll(Driver)
    End Function
    Public Shared Function ReturnTotalDeposite(ByVal customer As Integer)
        Return ReceiptVoucherData.ReturnTotalDeposite(customer, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' This takes Date values, not strings, so no CDate parsing happens at this level, unlike the
    ''' IsPremium methods.
    ''' </summary>
    Public Shared Function ReturnReceiptInformationByDate(ByVal Customer As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Return ReceiptVoucherData.ReturnReceiptInformationByDate(Customer, SDate, EDate)
    End Function
    ''' <summary>
    ''' The customer and dates are passed with company and branch appended from PrintCrystalReport.
    ''' </summary>
    Public Shared Function ReturnTotalDepositeByDate(ByVal customer As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Return ReceiptVoucherData.ReturnTotalDepositeByDate(customer, SDate, EDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetReminderCustomer(ByVal CustomerNo As Integer)
        Return ReceiptVoucherData.GetReminderCustomer(CustomerNo)
    End Function
    Public Shared Function ReturnValueInformation(ByVal Driver As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Return ReceiptVoucherData.ReturnValueInformation(Driver, SDate, EDate)
    End Function
    Public Shared Function ReturnReceiptVoucherByID(ByVal Receipt_Voucher_ID As Integer)
        Return ReceiptVoucherData.ReturnReceiptVoucherByID(Receipt_Voucher_ID)
    End Function
    Public Shared Function ReturnCreditInformationprint(ByVal Driver As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Return ReceiptVoucherData.ReturnCreditInformationprint(Driver, SDate, EDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function ReturnCustomerCreditInformationprint(ByVal CustomerNo As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Return ReceiptVoucherData.ReturnCustomerCreditInformationprint(CustomerNo, SDate, EDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    Public Shared Function ReturnTotalDepositeByCutomerID(ByVal customer As Integer)
        Return ReceiptVoucherData.ReturnTotalDepositeByCutomerID(customer)
    End Function

    Public Shared Function ReturnCreditInformationTotal(ByVal Driver As Integer)
        Return ReceiptVoucherData.ReturnCreditInformationTotal(Driver)
    End Function
    ''' <summary>
    ''' POSNo and UserNo are Integers here, although AddReceiptVoucher takes them as Strings. The
    ''' dates are passed without company or branch.
    ''' </summary>
    Public Shared Function GetAll_PointreceiptsByDate(ByVal FromDate As Date, ByVal ToDate As Date, ByVal POSNo As Integer, ByVal UserNo As Integer)
        Return ReceiptVoucherData.GetAll_PointreceiptsByDate(FromDate, ToDate, POSNo, UserNo)
    End Function
    Public Shared Function GetAll_PointreceiptsByDateCheck(ByVal FromDate As Date, ByVal ToDate As Date, ByVal POSNo As Integer, ByVal UserNo As Integer)
        Return ReceiptVoucherData.GetAll_PointreceiptsByDateCheck(FromDate, ToDate, POSNo, UserNo)
    End Function
    ''' <summary>
    ''' InvoiceID is untyped and is passed on as Object.
    ''' </summary>
    Public Shared Function ReturnData_frmSelectedInvoice(ByVal InvoiceID)
        Return ReceiptVoucherData.ReturnData_frmSelectedInvoice(InvoiceID)
    End Function
    Public Shared Function SelectAllReceiptYear() As DataTable
        Return ReceiptVoucherData.SelectAllReceiptYear()
    End Function
    ''' <summary>
    ''' Sdate and Edate are passed as given, and no company or branch is added.
    ''' </summary>
    Public Shared Function AgingCredit(Sdate As Date, Edate As Date) As DataTable
        Return ReceiptVoucherData.AgingCredit(Sdate, Edate)
    End Function
    ''' <summary>
    ''' Same as ReturnReceiptInformationIsPremium, but the filter is on the customer group number
    ''' (Cust_Grp_No), so MainCustomer is a group, not a customer ID. 0 lists every group. Returns
    ''' Nothing on any exception.
    ''' </summary>
    Public Shared Function ReturnReceiptInformationIsPremiumMainCusumers(ByVal MainCustomer As Integer, ByVal FromDate As String, ByVal ToDate As String)
        Try
            Dim con As New SqlClient.SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.Connection = con
            ' 0 becomes -1, which leaves out the group clause, so every group is returned.
            If MainCustomer = 0 Or IsNothing(MainCustomer) Then
                MainCustomer = -1
            End If

            ' The select list, joins and date condition match ReturnReceiptInformationIsPremium
            ' exactly. Only the filter appended below differs.
            Dim SQL As String = "SELECT     Receipt_Vouchers.Receipt_Voucher_ID, cast( Receipt_Vouchers.Receipt_Voucher_Date as date) AS ReceiptDate, " &
              "                     CASE WHEN Receipt_Vouchers.Visibility = 0 THEN 0 else  Receipt_Vouchers.Receipt_Voucher_Val END AS Receipt_Voucher_Val , Receipt_Vouchers.Statment, CONVERT(varchar(20), " &
        "Receipt_Vouchers.Check_Date, 103) AS CheckDate, " &
            "                     Receipt_Vouchers.Deposite, Receipt_Vouchers.FirstUser, Users.User_Full_Name, Customers.Cust_Name, " &
            "PaymentsTypes.EDesc,Customers.Cust_ID" &
            " FROM         Receipt_Vouchers LEFT JOIN " &
            "                     Users ON Users.Users_ID = Receipt_Vouchers.CashierID LEFT JOIN " &
            "                     Customers ON Receipt_Vouchers.Receipt_From = Customers.Cust_ID LEFT JOIN " &
            "                     PaymentsTypes ON PaymentsTypes.Pymnt_Type_ID = Receipt_Vouchers.Receipt_Voucher_Type " &
            "WHERE Receipt_Vouchers. IsPremium = 'True'  AND Receipt_Vouchers.Receipt_Voucher_Date Between @FromDate AND @ToDate "
            cmd.Parameters.AddWithValue("@FromDate", CDate(FromDate).Date)
            cmd.Parameters.AddWithValue("@ToDate", CDate(ToDate).Date)
            If MainCustomer <> -1 Then
                ' The parameter keeps the name @Customer although it carries the group number.
                SQL = SQL & "AND (Customers.Cust_Grp_No  = @Customer)"
                cmd.Parameters.AddWithValue("@Customer", MainCustomer)
            End If
            SQL = SQL & " order by Customers.Cust_Name "

            cmd.CommandText = SQL
            cmd.CommandTimeout = 222
            da.SelectCommand = cmd
            Dim DT As New DataTable
            da.Fill(DT)
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            ' The table is returned as Object. The empty Catch below turns any failure into
            ' Nothing.
            Return DT
        Catch ex As Exception

        End Try
    End Function
End Class
