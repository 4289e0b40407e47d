' Data-access helpers for a point-of-sale system's accounting side. They read and write
' purchase-to-voucher links, per-branch account settings, voucher types, daily invoice and return
' totals, journal rows in Acc_Tran_day, and the marker tables InvoiceToTarnsAction and
' ActionAccount. Almost every method is Shared and builds its own SqlConnection from ConStr or
' ConStrAccount, as written in that method. Each one runs a parameterized command and either fills
' a DataTable or DataSet, or executes and turns success or any exception into 1 or 0. The two
' instance methods are the exception: they share the Trans field to write one debit row and two
' credit rows in a single transaction, which is committed when the last row is written.
Imports System.Data.SqlClient

Public Class AccountDataAccess
    Dim oSqlConnection As SqlConnection
    ''' <summary>
    ''' The only state shared between calls. InsertInTranDayDebitInv begins it and
    ''' InsertInTranDayCredit enlists rows in it and ends it. Because it lives on the instance, one
    ''' posting must call both methods on the same object, and two postings running at once on that
    ''' object would overwrite each other's transaction.
    ''' </summary>
    Dim Trans As SqlTransaction

    ''' <summary>
    ''' Deletes every link row that matches all three keys. There is no As clause, so the return is
    ''' an Object holding 1 or 0. 1 means the statement ran, even if no row matched. Any exception
    ''' from opening the connection or executing the statement is swallowed and returned as 0.
    ''' </summary>
    Public Shared Function DeletPurchaseTrans(PurchaseNo As Integer, CompID As Integer, BranchID As Integer)
        Dim Cn As New SqlConnection(ConStr)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "DELETE FROM Tbl_PurchaseTrans where PurchaseNo = @PurchaseNo and  CompID = @CompID and  BranchID =@BranchID"

        Cmd.Parameters.AddWithValue("@PurchaseNo", PurchaseNo)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            Cn.Open()
            Cmd.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            ' Runs on both the success and the failure path, so the connection is closed even when
            ' the Catch has already chosen 0.
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Records that purchase PurchaseNo was posted as voucher Vono of voucher type VtP for one
    ''' company and branch. Nothing here checks for an existing row, so whether a second call for
    ''' the same purchase succeeds depends on the table's own constraints. A failure of any kind
    ''' comes back as 0, not as an exception.
    ''' </summary>
    Public Shared Function InsertPurchaseTrans(PurchaseNo As Integer, Vono As Integer, VtP As Integer, CompID As Integer, BranchID As Integer) As Integer
        Dim Cn As New SqlConnection(ConStr)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "INSERT INTO Tbl_PurchaseTrans (PurchaseNo,Vo_no,VtP,CompID,BranchID)VALUES( @PurchaseNo,@Vo_no, @VtP,@CompID,@BranchID)"

        Cmd.Parameters.AddWithValue("@PurchaseNo", PurchaseNo)
        Cmd.Parameters.AddWithValue("@Vo_no", Vono)
        Cmd.Parameters.AddWithValue("@VtP", VtP)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            Cn.Open()
            Cmd.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' The parameters have no type, so they are Object and AddWithValue infers the SQL type from
    ''' whatever the caller passes. Fill opens and closes the connection by itself. There is no Try,
    ''' so connection or query errors reach the caller. A purchase with no link yields an empty
    ''' table with the table's columns.
    ''' </summary>
    Public Shared Function GetPurchaseTrans(ByVal PurchaseNo, ByVal CompID, ByVal BranchID) As DataTable
        Dim dt As New DataTable
        Dim Cn As New SqlConnection(ConStr)
        Dim Cmd As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "SELECT * FROM Tbl_PurchaseTrans " & vbCrLf &
            "where PurchaseNo = @PurchaseNo  and  CompID = @CompID and  BranchID =@BranchID "
        Cmd.Parameters.AddWithValue("@PurchaseNo", PurchaseNo)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = Cmd

        SDA.Fill(dt)
        Return dt
    End Function
    Public Shared Function GetVt(ByVal CompID, ByVal BranchID) As DataTable
        Dim dt As New DataTable
        Dim Cn As New SqlConnection(ConStrAccount)
        Dim Cmd As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "SELECT VoutcherTypeID ,VoutcherTypeNameAr,VoutcherTypeNameEn,VoutcherTypes,AccountDept,AccountCredit,VoutcherTypeChartID FROM Acc_VoutcherType where CompanyID = @CompID and BranchID=@BranchID "
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = Cmd

        SDA.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Sends one batch of SELECT statements. Fill puts each result set into its own table, named
    ''' Table, Table1 and so on, in the order the statements appear. Callers therefore read each
    ''' setting list by table position, not by name. Every account list has the columns accountNo
    ''' (holding AccountDetailNameAr) and id. Every voucher list has VoucherNo (holding
    ''' VoutcherTypeNameAr) and id. Each statement restricts both the setting row and the referenced
    ''' row to the same company and branch.
    ''' </summary>
    Public Shared Function GetAllSettingAccount(ByVal CompID, ByVal BranchID) As DataSet
        Dim dt As New DataSet
        Dim Cn As New SqlConnection(ConStrAccount)
        Dim Cmd As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        ' Position map of the 24 result tables. Tables 0 to 13 are TypeAccount 3, 2, 17, 6, 7, 8,
        ' 9, 10, 11, 12, 13, 14, 15, 16. Tables 14 to 19 are TypeVoucher 2 to 7. Tables 20 to 23
        ' repeat TypeAccount 6. Inserting, removing or reordering a statement shifts every later
        ' index, so callers must change with it.
        Cmd.CommandText = "Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 3  and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 2  and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 17 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 6  and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 7  and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 8  and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 9  and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 10 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 11 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 12 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 13 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 14 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 15 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 16 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID " _
            & " Select VoutcherTypeNameAr as VoucherNo , VoutcherTypeID as id From Acc_VoutcherType where VoutcherTypeID in " _
            & " ( select VoucherNo from Acc_Gen_SettingVoucher where TypeVoucher = 2 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID " _
            & " Select VoutcherTypeNameAr as VoucherNo , VoutcherTypeID as id From Acc_VoutcherType where VoutcherTypeID in " _
            & " ( select VoucherNo from Acc_Gen_SettingVoucher where TypeVoucher = 3 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID " _
            & " Select VoutcherTypeNameAr as VoucherNo , VoutcherTypeID as id From Acc_VoutcherType where VoutcherTypeID in " _
            & " ( select VoucherNo from Acc_Gen_SettingVoucher where TypeVoucher = 4 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID " _
            & " Select VoutcherTypeNameAr as VoucherNo , VoutcherTypeID as id From Acc_VoutcherType where VoutcherTypeID in " _
            & " ( select VoucherNo from Acc_Gen_SettingVoucher where TypeVoucher = 5 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID " _
            & " Select VoutcherTypeNameAr as VoucherNo , VoutcherTypeID as id From Acc_VoutcherType where VoutcherTypeID in " _
            & " ( select VoucherNo from Acc_Gen_SettingVoucher where TypeVoucher = 6 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID " _
            & " Select VoutcherTypeNameAr as VoucherNo , VoutcherTypeID as id From Acc_VoutcherType where VoutcherTypeID in " _
            & " ( select VoucherNo from Acc_Gen_SettingVoucher where TypeVoucher = 7 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
   & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 6 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 6 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 6 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID" _
            & " Select AccountDetailNameAr as accountNo , AccountDetailID as id From Acc_AccountDetail  where AccountDetailID in " _
            & " ( select accountNo from Acc_Gen_SettingAccount where TypeAccount = 6 and CompanyID = @CompID and BranchID = @BranchID ) and CompanyID = @CompID and BranchID = @BranchID "

        ' Each parameter is declared once and reused by every statement in the batch.
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = Cmd

        SDA.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns all SettingAccount rows for one branch, using the main connection. The query is the
    ''' same as the one in GetSetting. Errors propagate, and a branch with no settings gives an
    ''' empty table.
    ''' </summary>
    Public Shared Function FillDataAccount(ByVal BranchNo As Integer) As DataTable
        Dim dt As New DataTable()
        Dim CN As New SqlConnection(ConStr)
        Dim CMD As New SqlCommand
        Dim SDA As New SqlDataAdapter
        CMD.Connection = CN
        CMD.CommandType = CommandType.Text
        CMD.CommandText = "SELECT * FROM SettingAccount where BranchNo =@BranchNo "
        CMD.Parameters.AddWithValue("@BranchNo", BranchNo)
        SDA.SelectCommand = CMD
        SDA.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Inserts a new SettingAccount row that maps each posting role (cash, sales, purchase,
    ''' returns, customers, suppliers, tax rates, discount, services, cards) to an account number,
    ''' and each document kind to a voucher type, for BranchNo. Parameters map to columns by name,
    ''' not by position, so their argument order need not match the column list. Returns an Object
    ''' holding 1, or 0 on any exception.
    ''' </summary>
    Public Shared Function InsertAccount(ByVal cmb_Cash As Integer, ByVal Cmb_Sales As Integer, ByVal cmb_Purchase As Integer, ByVal Cmb_SaleReturn As Integer, ByVal cmb_PurchaseReturn As Integer, ByVal Cmb_Customers As Integer, ByVal Cmb_Tax0 As Integer, ByVal Cmb_Suppliers As Integer, ByVal Cmb_Tax4 As Integer, ByVal Cmb_Discount As Integer, ByVal Cmb_Tax8 As Integer, ByVal Cmb_Services As Integer, ByVal Cmb_Tax16 As Integer, ByVal Cmb_Cards As Integer, ByVal Cmb_Vtinv As Integer, ByVal CmbVtP As Integer, ByVal CmbVtRinv As Integer, ByVal CmbVtRP As Integer, ByVal VtRecipt As String, ByVal VtPay As String, ByVal BranchNo As Integer, ByVal OutPurchase As Integer)
        Dim CN As New SqlConnection(ConStr)
        Dim CMD As New SqlCommand
        CMD.Connection = CN

        CMD.CommandType = CommandType.Text
        CMD.CommandText = "INSERT INTO SettingAccount " _
            & "(CashAccount,SalesAccount,PurchaseAccount,RSalesAccount,RPurchaseAccount ,CustomersAccount,Tax0,Suppliers,Tax4,Discount,Tax8,Services,Tax16,Cards,Vtinv,VtP,VtRinv,VtRP,VtRecipt,VtPay,BranchNo,OutPurchase )VALUES(  @CashAccount,@SalesAccount,@PurchaseAccount,@RSalesAccount ,@RPurchaseAccount,@CustomersAccount,@Tax0,@Suppliers,@Tax4,@Discount,@Tax8,@Services,@Tax16,@Cards,@Vtinv,@VtP,@VtRinv,@VtRP,@VtRecipt,@VtPay,@BranchNo,@OutPurchase )"
        CMD.Parameters.AddWithValue("@CashAccount", cmb_Cash)
        CMD.Parameters.AddWithValue("@SalesAccount", Cmb_Sales)
        CMD.Parameters.AddWithValue("@PurchaseAccount", cmb_Purchase)
        CMD.Parameters.AddWithValue("@RSalesAccount", Cmb_SaleReturn)
        CMD.Parameters.AddWithValue("@RPurchaseAccount", cmb_PurchaseReturn)
        CMD.Parameters.AddWithValue("@CustomersAccount", Cmb_Customers)
        CMD.Parameters.AddWithValue("@Tax0", Cmb_Tax0)
        CMD.Parameters.AddWithValue("@Suppliers", Cmb_Suppliers)
        CMD.Parameters.AddWithValue("@Tax4", Cmb_Tax4)
        CMD.Parameters.AddWithValue("@Discount", Cmb_Discount)
        CMD.Parameters.AddWithValue("@Tax8", Cmb_Tax8)
        CMD.Parameters.AddWithValue("@Services", Cmb_Services)
        CMD.Parameters.AddWithValue("@Tax16", Cmb_Tax16)
        CMD.Parameters.AddWithValue("@Cards", Cmb_Cards)
        CMD.Parameters.AddWithValue("@Vtinv", Cmb_Vtinv)
        CMD.Parameters.AddWithValue("@VtP", CmbVtP)
        CMD.Parameters.AddWithValue("@VtRinv", CmbVtRinv)
        CMD.Parameters.AddWithValue("@VtRP", CmbVtRP)
        ' AddWithValue with Nothing leaves the parameter value null, and SqlClient then treats the
        ' parameter as not supplied and fails the statement. Mapping Nothing to an empty string
        ' keeps the insert valid when no receipt or payment voucher type was chosen.
        CMD.Parameters.AddWithValue("@VtRecipt", IIf(IsNothing(VtRecipt), "", VtRecipt))
        CMD.Parameters.AddWithValue("@VtPay", IIf(IsNothing(VtPay), "", VtPay))
        CMD.Parameters.AddWithValue("@BranchNo", BranchNo)
        CMD.Parameters.AddWithValue("@OutPurchase", OutPurchase)
        Try
            CN.Open()
            CMD.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If CN.State = ConnectionState.Open Then CN.Close()
        End Try


    End Function
    ''' <summary>
    ''' Overwrites the settings of every SettingAccount row whose BranchNo matches. Returns 1 when
    ''' the statement ran, even if no row matched. So for a branch with no settings row this reports
    ''' 1 without storing anything; GetMaxAccount returning 0 identifies that case.
    ''' </summary>
    Public Shared Function UpdateAccount(ByVal cmb_Cash As Integer, ByVal Cmb_Sales As Integer, ByVal cmb_Purchase As Integer, ByVal Cmb_SaleReturn As Integer, ByVal cmb_PurchaseReturn As Integer, ByVal Cmb_Customers As Integer, ByVal Cmb_Tax0 As Integer, ByVal Cmb_Suppliers As Integer, ByVal Cmb_Tax4 As Integer, ByVal Cmb_Discount As Integer, ByVal Cmb_Tax8 As Integer, ByVal Cmb_Services As Integer, ByVal Cmb_Tax16 As Integer, ByVal Cmb_Cards As Integer, ByVal Cmb_Vtinv As Integer, ByVal CmbVtP As Integer, ByVal CmbVtRinv As Integer, ByVal CmbVtRP As Integer, ByVal VtRecipt As String, ByVal VtPay As String, ByVal BranchNo As Integer, ByVal OutPurchase As Integer)
        Dim CN As New SqlConnection(ConStr)
        Dim CMD As New SqlCommand
        CMD.Connection = CN

        CMD.CommandType = CommandType.Text
        ' BranchNo is both set and matched with the same value, so it never changes a row's
        ' branch.
        CMD.CommandText = "UPDATE SettingAccount SET CashAccount=@CashAccount ,SalesAccount=@SalesAccount ,PurchaseAccount=@PurchaseAccount ,RSalesAccount=@RSalesAccount ,RPurchaseAccount=@RPurchaseAccount ,CustomersAccount=@CustomersAccount ,Tax0=@Tax0 ,Suppliers=@Suppliers ,Tax4=@Tax4 ,Discount=@Discount ,Tax8=@Tax8 ,Services=@Services ,Tax16=@Tax16 ,Cards=@Cards ,Vtinv=@Vtinv ,VtP=@VtP ,VtRinv=@VtRinv ,VtRP=@VtRP , OutPurchase = @OutPurchase   , VtRecipt =@VtRecipt , VtPay = @VtPay , BranchNo =@BranchNo  where BranchNo = @BranchNo "
        CMD.Parameters.AddWithValue("@CashAccount", cmb_Cash)
        CMD.Parameters.AddWithValue("@SalesAccount", Cmb_Sales)
        CMD.Parameters.AddWithValue("@PurchaseAccount", cmb_Purchase)
        CMD.Parameters.AddWithValue("@RSalesAccount", Cmb_SaleReturn)
        CMD.Parameters.AddWithValue("@RPurchaseAccount", cmb_PurchaseReturn)
        CMD.Parameters.AddWithValue("@CustomersAccount", Cmb_Customers)
        CMD.Parameters.AddWithValue("@Tax0", Cmb_Tax0)
        CMD.Parameters.AddWithValue("@Suppliers", Cmb_Suppliers)
        CMD.Parameters.AddWithValue("@Tax4", Cmb_Tax4)
        CMD.Parameters.AddWithValue("@Discount", Cmb_Discount)
        CMD.Parameters.AddWithValue("@Tax8", Cmb_Tax8)
        CMD.Parameters.AddWithValue("@Services", Cmb_Services)
        CMD.Parameters.AddWithValue("@Tax16", Cmb_Tax16)
        CMD.Parameters.AddWithValue("@Cards", Cmb_Cards)
        CMD.Parameters.AddWithValue("@Vtinv", Cmb_Vtinv)
        CMD.Parameters.AddWithValue("@VtP", CmbVtP)
        CMD.Parameters.AddWithValue("@VtRinv", CmbVtRinv)
        CMD.Parameters.AddWithValue("@VtRP", CmbVtRP)
        ' These two values are passed as given, without the Nothing-to-empty mapping that
        ' InsertAccount applies.
        CMD.Parameters.AddWithValue("@VtRecipt", VtRecipt)
        CMD.Parameters.AddWithValue("@VtPay", VtPay)
        CMD.Parameters.AddWithValue("@BranchNo", BranchNo)
        CMD.Parameters.AddWithValue("@OutPurchase", OutPurchase)
        Try
            CN.Open()
            CMD.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If CN.State = ConnectionState.Open Then CN.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns the highest SettingAccount ID for the branch, or 0 when the branch has none. For
    ''' example, rows with IDs 4 and 9 give 9. ISNULL turns the empty-set NULL into 0. A connection
    ''' or query error also returns 0, so callers cannot tell an error from "no settings".
    ''' </summary>
    Public Shared Function GetMaxAccount(ByVal BranchNo As Integer) As Integer
        Dim cn As New SqlConnection(ConStr), MaxID As Integer, cmd As New SqlCommand
        cmd.CommandText = "SELECT ISNULL(MAX(ID),0) AS Count FROM SettingAccount where BranchNo =@BranchNo "
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.Connection = cn

        Try
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Open()

            ' ExecuteScalar is called a second time to read the value, so the query runs twice.
            ' Because of ISNULL in the query, the DBNull branch is not reached when the query
            ' succeeds.
            If IsDBNull(cmd.ExecuteScalar) Then
                MaxID = 0
            Else
                MaxID = CInt(cmd.ExecuteScalar)
            End If

        Catch
            MaxID = 0
        Finally
            cn.Close()

        End Try
        cmd.Dispose()

        Return MaxID
    End Function

    ''' <summary>
    ''' Appends a marker row to InvoiceToTarnsAction with an invoice number, a date and a user.
    ''' GetMaxInvoicenoTrans reads back the largest MaxInvoiceno stored this way. The arguments are
    ''' untyped, so their SQL types come from the runtime values passed in.
    ''' </summary>
    Public Shared Function AddMaxWhenTransAccount(ByVal MaxInvoiceno, ByVal DateTrans, ByVal UserID) As Integer
        Dim Cn As New SqlConnection(ConStrAccount)
        Dim Cmd As New SqlCommand
        ' The connection is opened before the Try. A failure to open therefore throws to the
        ' caller instead of returning 0; only failures of the insert itself return 0.
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Try
            Cmd.Connection = Cn
            Cmd.CommandType = CommandType.Text
            Cmd.CommandText = "INSERT INTO InvoiceToTarnsAction (MaxInvoiceno,DateTrans,UserID) Values (@MaxInvoiceno,@DateTrans,@UserID)"
            Cmd.Parameters.AddWithValue("@MaxInvoiceno", MaxInvoiceno)
            Cmd.Parameters.AddWithValue("@DateTrans", DateTrans)
            Cmd.Parameters.AddWithValue("@UserID", UserID)
            Cmd.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes the debit half of a three-row journal entry to Acc_Tran_day and then the two credit
    ''' rows. The debit row is Debt to AccountDetailNODebit. The credit rows are CreditTax to
    ''' AccountDetailNOTax and CreditInv to AccountDetailNOInv. All three share the voucher type,
    ''' voucher number, subject, company and branch. For example, Debt 116 with CreditTax 16 and
    ''' CreditInv 100 gives a balanced entry, but nothing here checks that Debt equals the two
    ''' credits added together.
    ''' </summary>
    Public Function InsertInTranDayDebitInv(ByVal TranNumber As Object, ByVal AccountDetailNODebit As Object, ByVal AccountDetailNOInv As Object, ByVal AccountDetailNOTax As Object, ByVal Debt As Object, ByVal CreditInv As Object, ByVal CreditTax As Object, ByVal Subject As Object, ByVal VoutcherTypeNo As Object, ByVal Vo_no As Object, ByVal CompanyID As Object, ByVal BranchID As Object) As Integer

        Dim Cn As New SqlConnection(ConStrAccount)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn

        ' TranNumber is overwritten, so the caller's value is ignored. The debit row is always
        ' number 0 and the credit rows become 1 and 2. InsertInTranDayCredit commits only on
        ' number 2.
        TranNumber = 0
        Cmd.CommandType = CommandType.Text
        ' The month and year are taken from the current clock and written into the SQL text as
        ' numbers, not from any document date. The remaining constant columns get fixed values: -1
        ' for CostCenter, TranType, SalesMan and CurrancyID; 1 for Fix, FixMonth and CConverter; 0
        ' for cname, C_Debt and C_Credit.
        Cmd.CommandText = " INSERT INTO Acc_Tran_day " &
        "(Vo_date, TranNumber, AccountDetailNO, VoutcherTypeNo, Vo_no, Debt, Credit, " & vbCrLf &
        "C_Debt, C_Credit, Subject, CostCenter, TranType, SalesMan, Fix, cname, Month, Year, FixMonth, CConverter, CurrancyID,CompanyID,BranchID) " &
        " VALUES(@Date1, @TranNumber, @AccountDetailNO, @VoutcherTypeNo, @Vo_no, @Debt," & vbCrLf &
        "                          @Credit,0,0, @Subject, -1, -1, -1, 1,0," & Date.Now.Month & " , " & Date.Now.Year & ", 1, 1, -1,@CompanyID,@BranchID)"
        Cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Cmd.Parameters.AddWithValue("@TranNumber", TranNumber)
        Cmd.Parameters.AddWithValue("@AccountDetailNO", AccountDetailNODebit)
        Cmd.Parameters.AddWithValue("@VoutcherTypeNo", VoutcherTypeNo)
        Cmd.Parameters.AddWithValue("@Vo_no", Vo_no)
        Cmd.Parameters.AddWithValue("@Debt", Debt)
        Cmd.Parameters.AddWithValue("@Credit", 0)
        Cmd.Parameters.AddWithValue("@Subject", Subject)
        ' Formatting today as a short date string and parsing it back drops the time part, so
        ' Vo_date is stored as midnight of the current day.
        Cmd.Parameters.AddWithValue("@Date1", CDate(Date.Now.ToShortDateString()))

        Dim Result As Integer
        Try
            Cn.Open()
            ' The transaction is begun here and kept in the Trans field so the credit rows written
            ' through the same connection can enlist in it.
            Trans = Cn.BeginTransaction()
            Cmd.Transaction = Trans

            Cmd.ExecuteNonQuery()


            Result = 1
        Catch ex As Exception
            Result = 0
            ' If the debit insert fails, the transaction is rolled back, the connection is closed
            ' and 0 is returned. No credit rows are attempted.
            If Trans IsNot Nothing AndAlso Trans.Connection IsNot Nothing Then Trans.Rollback()
            If Cn.State = ConnectionState.Open Then Cn.Close()
            Return Result
        Finally

        End Try
        Try
            ' The invoice credit row, number 2, is written only if the tax credit row, number 1,
            ' reported 1. Number 1 never commits. If it fails, InsertInTranDayCredit has already
            ' rolled back, so neither credit row nor the debit row remains.
            If InsertInTranDayCredit(TranNumber + 1, AccountDetailNOTax, Debt, CreditTax, Subject, VoutcherTypeNo, Vo_no, Cn, CompanyID, BranchID) = 1 Then
                InsertInTranDayCredit(TranNumber + 2, AccountDetailNOInv, Debt, CreditInv, Subject, VoutcherTypeNo, Vo_no, Cn, CompanyID, BranchID)
            End If


        Catch ex As Exception
            ' Catches errors raised outside the inner call's own handling, such as a late-bound
            ' failure in its Finally. It rolls the shared transaction back.
            Trans.Rollback()
        Finally
            ' Closing an open SqlConnection rolls back any transaction still pending. So when row
            ' 2 was never committed, none of the three rows stays.
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try

        ' Result still holds the outcome of the debit step only. A posting whose credit rows
        ' failed and were rolled back still returns 1 here.
        Return Result
    End Function
    ''' <summary>
    ''' Writes one credit row with Debt forced to 0. It expects Trans to have been begun on this
    ''' instance by InsertInTranDayDebitInv, and it rolls back or commits that transaction. The row
    ''' itself goes through Con and is enlisted in Trans.
    ''' </summary>
    Public Function InsertInTranDayCredit(ByVal TranNumber As Object, ByVal AccountDetailNO As Object, ByVal Debt As Object, ByVal Credit As Object, ByVal Subject As Object, ByVal VoutcherTypeNo As Object, ByVal Vo_no As Object, ByRef Con As Object, ByVal CompanyID As Object, ByVal BranchID As Object) As Integer

        Dim Cn As SqlConnection = CType(Con, SqlConnection)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = " INSERT INTO Acc_Tran_day " &
            "(Vo_date, TranNumber, AccountDetailNO, VoutcherTypeNo, Vo_no, Debt, Credit, C_Debt, C_Credit," & vbCrLf &
            "Subject, CostCenter, TranType, SalesMan, Fix, cname, Month, Year, FixMonth, CConverter, CurrancyID,CompanyID,BranchID) " &
            " VALUES(@Date1, @TranNumber, @AccountDetailNO, @VoutcherTypeNo, @Vo_no, @Debt, @Credit,0,0, @Subject, -1, -1, -1," & vbCrLf &
            "                          1,0," & Date.Now.Month & " , " & Date.Now.Year & ", 1, 1, -1,@CompanyID,@BranchID)"
        Cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Cmd.Parameters.AddWithValue("@TranNumber", TranNumber)
        Cmd.Parameters.AddWithValue("@AccountDetailNO", AccountDetailNO)
        Cmd.Parameters.AddWithValue("@VoutcherTypeNo", VoutcherTypeNo)
        Cmd.Parameters.AddWithValue("@Vo_no", Vo_no)
        Cmd.Parameters.AddWithValue("@Debt", 0)
        Cmd.Parameters.AddWithValue("@Credit", Credit)
        Cmd.Parameters.AddWithValue("@Subject", Subject)
        Cmd.Parameters.AddWithValue("@Date1", CDate(Date.Now.ToShortDateString()))

        Dim Result As Integer
        Try
            Cmd.Transaction = Trans
            Cmd.ExecuteNonQuery()
            Result = 1
        Catch ex As Exception
            Result = 0
            ' After the rollback, the Finally below still runs. For row 2 it closes the connection
            ' without committing, because Result is 0.
            Trans.Rollback()
            Return Result
        Finally
            ' Only the row numbered 2 ends the transaction: it commits if this row succeeded and
            ' then closes the connection. Rows 0 and 1 leave both open for the next insert. Con is
            ' typed Object, so State is resolved at run time, and And evaluates both comparisons.
            If Con.State = ConnectionState.Open And TranNumber = 2 Then
                If Result = 1 Then Trans.Commit()
                Con.Close()

            End If

        End Try

        Return Result
    End Function
    ''' <summary>
    ''' Returns a DataTable, typed as Object, with one row and one column InvoiceMax. It holds the
    ''' largest MaxReturnInvoiceno in InvoiceToTarnsAction, or 0 when the table has no non-null
    ''' value. No company or branch filter is applied.
    ''' </summary>
    Public Shared Function GetMaxReturnInvoicenoTrans() As Object
        Dim Cn As New SqlConnection(ConStrAccount)
        Dim Cmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim SDA As New SqlClient.SqlDataAdapter
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "Select ISNull(max(MaxReturnInvoiceno),0) as InvoiceMax from InvoiceToTarnsAction "
        SDA.SelectCommand = Cmd
        SDA.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Same shape as GetMaxReturnInvoicenoTrans, over MaxInvoiceno: one row, column InvoiceMax, 0
    ''' when empty. It reads the values that AddMaxWhenTransAccount writes, across all companies and
    ''' branches.
    ''' </summary>
    Public Shared Function GetMaxInvoicenoTrans() As Object
        Dim Cn As New SqlConnection(ConStrAccount)
        Dim Cmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim SDA As New SqlClient.SqlDataAdapter
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "Select ISNull(max(MaxInvoiceno),0) as InvoiceMax from InvoiceToTarnsAction "
        SDA.SelectCommand = Cmd
        SDA.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Per-return-date totals of product returns for CustomerNo 1. It counts only returns numbered
    ''' above InvoiceNo and dated after Sell_Date, for one company and branch. Both bounds are
    ''' exclusive. TOP 10 with the descending order keeps the ten latest qualifying dates, so older
    ''' qualifying dates are not returned by a single call.
    ''' </summary>
    Public Shared Function GetTotalReturninvoice(ByVal Sell_Date As Date, ByVal InvoiceNo As Integer, ByVal CompanyID As Integer, ByVal BranchID As Integer) As DataTable
        Dim Cn As New SqlConnection(ConStr)
        Dim Cmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim SDA As New SqlClient.SqlDataAdapter
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        ' The columns use the same formulas as GetTotalinvoice. Tax is computed on the
        ' undiscounted price, while TotaWithOutTax applies the discount and the service
        ' percentage.
        Cmd.CommandText = "SELECT TOP (10) MasterReturnsProduct.Return_Date, SUM(SlaveReturnsProduct_1.Tax_Per * SlaveReturnsProduct_1.Sell_Price * SlaveReturnsProduct_1.Qty) AS Tax,ISNULL(SUM(((SlaveReturnsProduct_1.Qty * SlaveReturnsProduct_1.Sell_Price) * (1 - SlaveReturnsProduct_1.Discount_Per)) * (1 + SlaveReturnsProduct_1.Service_Per)), 0) AS TotaWithOutTax, " _
& " ISNULL(SUM(((SlaveReturnsProduct_1.Qty * SlaveReturnsProduct_1.Sell_Price) * (1 - SlaveReturnsProduct_1.Discount_Per)) * (1 + SlaveReturnsProduct_1.Service_Per)), 0)+ SUM(SlaveReturnsProduct_1.Tax_Per * SlaveReturnsProduct_1.Sell_Price * SlaveReturnsProduct_1.Qty) AS TotalWithTax " & vbCrLf &
         "    FROM  MasterReturnsProduct " & vbCrLf &
      "    INNER JOIN  SlaveReturnsProduct AS SlaveReturnsProduct_1 ON MasterReturnsProduct.Master_No = SlaveReturnsProduct_1.Slave_No" & vbCrLf &
     "    AND MasterReturnsProduct.Master_No = SlaveReturnsProduct_1.Slave_No AND MasterReturnsProduct.point_No = SlaveReturnsProduct_1.POSNo " & vbCrLf &
      "    And MasterReturnsProduct.point_No = SlaveReturnsProduct_1.POSNo And MasterReturnsProduct.Branch_No = SlaveReturnsProduct_1.BranchNo And   MasterReturnsProduct.Branch_No = SlaveReturnsProduct_1.BranchNo " & vbCrLf &
      "      WHERE (MasterReturnsProduct.CustomerNo = 1) AND (MasterReturnsProduct.Master_No > @InvoiceNo) and MasterReturnsProduct.Company_No = @CompanyID and MasterReturnsProduct.Branch_No = @BranchID  GROUP BY MasterReturnsProduct.Return_Date " & vbCrLf &
      "HAVING      (MasterReturnsProduct.Return_Date > @Sell_Date) " & vbCrLf &
     "ORDER BY MasterReturnsProduct.Return_Date DESC"
        Cmd.Parameters.AddWithValue("@Sell_Date", Sell_Date)
        Cmd.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
        Cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = Cmd
        SDA.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Per-sale-date totals of invoices for Customer_No 1. It counts only invoices numbered above
    ''' InvoiceNo and dated after Sell_Date, for one company and branch, joined to their lines by
    ''' invoice number, point and branch. Grouping by Sell_Date makes the HAVING clause act as a
    ''' plain date filter. TOP 10 with the descending order returns only the ten latest qualifying
    ''' dates.
    ''' </summary>
    Public Shared Function GetTotalinvoice(ByVal Sell_Date As Date, ByVal InvoiceNo As Integer, ByVal CompanyID As Integer, ByVal BranchID As Integer) As DataTable
        Dim Cn As New SqlConnection(ConStr)
        Dim Cmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim SDA As New SqlClient.SqlDataAdapter
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        ' Percentages are fractions. For example, a line with Qty 2, Sell_Price 50, Discount_Per
        ' 0.1, Service_Per 0.05 and Tax_Per 0.16 gives 100 * 0.9 * 1.05 = 94.5 for TotaWithOutTax,
        ' and 0.16 * 50 * 2 = 16 for Tax, which ignores the discount. TotalWithTax is then 110.5.
        Cmd.CommandText = "SELECT TOP (10) MasterInvoice.Sell_Date, SUM(SlaveInv_1.Tax_Per * SlaveInv_1.Sell_Price * SlaveInv_1.Qty) AS Tax," _
            & "ISNULL(SUM(((SlaveInv_1.Qty * SlaveInv_1.Sell_Price) * (1 - SlaveInv_1.Discount_Per)) * (1 + SlaveInv_1.Service_Per)), 0) AS TotaWithOutTax, " _
            & " ISNULL(SUM(((SlaveInv_1.Qty * SlaveInv_1.Sell_Price) * (1 - SlaveInv_1.Discount_Per)) * (1 + SlaveInv_1.Service_Per)), 0)+ SUM(SlaveInv_1.Tax_Per * SlaveInv_1.Sell_Price * SlaveInv_1.Qty) AS TotalWithTax " &
            "FROM  MasterInvoice INNER JOIN  SlaveInv AS SlaveInv_1 ON" &
            " MasterInvoice.Invoice_No = SlaveInv_1.Inv_No AND MasterInvoice.Invoice_No = SlaveInv_1.Inv_No AND " &
            " MasterInvoice.point_No = SlaveInv_1.POSNo And MasterInvoice.point_No = SlaveInv_1.POSNo And MasterInvoice.Branch_No = SlaveInv_1.BranchNo And   MasterInvoice.Branch_No = SlaveInv_1.BranchNo " &
            "WHERE     (MasterInvoice.Customer_No = 1) AND (MasterInvoice.Invoice_No > @InvoiceNo) and MasterInvoice.Company_No = @CompanyID and MasterInvoice.Branch_No = @BranchID  " _
            & "GROUP BY MasterInvoice.Sell_Date " & vbCrLf &
                        "HAVING (MasterInvoice.Sell_Date > @Sell_Date)" & vbCrLf &
            "ORDER BY MasterInvoice.Sell_Date DESC"
        Cmd.Parameters.AddWithValue("@Sell_Date", Sell_Date)
        Cmd.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
        Cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = Cmd
        SDA.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the highest Vo_no already used in Acc_Tran_day for one voucher type, company and
    ''' branch. It returns 0 when none exists, since MAX gives NULL and the DBNull branch sets 0.
    ''' The query is executed twice when a value exists.
    ''' </summary>
    Public Shared Function GetMaxVo(ByVal VoutcherTypeNo As Integer, ByVal CompanyID As Integer, ByVal BranchID As Integer) As Integer
        Dim cn As New SqlConnection(ConStrAccount), MaxID As Integer, cmd As New SqlCommand
        cmd.CommandText = "SELECT MAX(Vo_no) AS Vo_no FROM Acc_Tran_day WHERE VoutcherTypeNo = @VoutcherTypeNo  " & vbCrLf &
            "and  CompanyID = @CompanyID and BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@VoutcherTypeNo", VoutcherTypeNo)
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        cmd.Connection = cn

        Try
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Open()

            If IsDBNull(cmd.ExecuteScalar) Then
                MaxID = 0
            Else
                MaxID = CInt(cmd.ExecuteScalar)
            End If

        Catch
        Finally
            cn.Close()

        End Try
        cmd.Dispose()

        ' The Catch is empty, so on a connection or query error MaxID keeps its default of 0.
        ' Callers get the same value for "no vouchers yet" and for "query failed".
        Return MaxID
    End Function
    ''' <summary>
    ''' Returns the latest Vo_Date in ActionAccount for one company and branch. A fixed fallback
    ''' date is used both when no row exists and when the query fails.
    ''' </summary>
    Public Shared Function GetMaxVodate(ByVal CompanyID As Integer, ByVal BranchID As Integer) As Date
        Dim cn As New SqlConnection(ConStrAccount), MaxID As Date, cmd As New SqlCommand
        cmd.CommandText = "SELECT MAX(Vo_Date) AS Vo_Date FROM ActionAccount where CompanyID = @CompanyID and BranchID = @BranchID  "
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        cmd.Connection = cn

        Try
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Open()

            If IsDBNull(cmd.ExecuteScalar) Then
                ' Assigning a string literal to a Date makes VB convert it at run time with the
                ' current culture's date parsing.
                MaxID = "2011/01/01"
            Else
                MaxID = cmd.ExecuteScalar
            End If

        Catch
            MaxID = "2011/01/01"
        Finally
            cn.Close()

        End Try
        cmd.Dispose()

        Return MaxID
    End Function
    ''' <summary>
    ''' Appends one ActionAccount row with a voucher number, date, type and total for a company and
    ''' branch, using the main connection. Returns 1 on success and 0 on any exception; the Return
    ''' inside the Catch still lets the Finally close the connection.
    ''' </summary>
    Public Shared Function InsertIAction(ByVal Vo_no As Object, ByVal Vo_Date As Object, ByVal vo_Type As Object, ByVal Total As Object, ByVal CompID As Object, ByVal BranchID As Object) As Integer
        Dim Cn As New SqlConnection(ConStr)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = " INSERT INTO ActionAccount" _
            & "(Vo_no,Vo_Date,vo_Type,Total,CompID,BranchID)" _
            & "VALUES(@Vo_no,@Vo_Date,@vo_Type,@Total,@CompID,@BranchID)"
        Cmd.Parameters.AddWithValue("@Vo_no", Vo_no)
        Cmd.Parameters.AddWithValue("@Vo_Date", Vo_Date)
        Cmd.Parameters.AddWithValue("@vo_Type", vo_Type)
        Cmd.Parameters.AddWithValue("@Total", Total)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)


        Dim Result As Integer
        Try
            Cn.Open()
            Cmd.ExecuteNonQuery()
            Result = 1
        Catch ex As Exception
            Result = 0
            Return Result
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try

        Return Result
    End Function
    ''' <summary>
    ''' True means only that a connection could be opened with ConStrAccount; the command text is
    ''' never executed. Any exception during Open gives False.
    ''' </summary>
    Public Shared Function TestConn() As Boolean
        Dim Cn As New SqlConnection(ConStrAccount)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = " select  * from setting"

        Try
            Cn.Open()
            Return True
        Catch ex As Exception
            Dim Result As Integer
            Result = 0
            Return False
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the latest Vo_date in Acc_Tran_day for one company and branch. The arguments are
    ''' untyped, so their SQL types follow the runtime values.
    ''' </summary>
    Public Shared Function GetMaxTranDay(ByVal CompID As Object, ByVal BranchID As Object) As Date
        Dim cn As New SqlConnection(ConStrAccount), MaxID As Date, cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = "SELECT MAX(Vo_date) AS MaxVo_date FROM  Acc_Tran_day where CompanyID = @CompID and BranchID = @BranchID  "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        cmd.Connection = cn

        Try
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Open()
            ' When no row matches, ExecuteScalar returns DBNull, and converting it to Date throws.
            ' The empty Catch then leaves MaxID at Date.MinValue, the same value a connection or
            ' query error produces.
            MaxID = cmd.ExecuteScalar


        Catch
        Finally
            cn.Close()

        End Try
        cmd.Dispose()

        Return MaxID
    End Function
    ''' <summary>
    ''' Returns the branch's SettingAccount rows, with the same query as FillDataAccount. It has no
    ''' error handling, and an empty table means the branch has no settings.
    ''' </summary>
    Public Shared Function GetSetting(ByVal BranchNo As Integer) As DataTable
        Dim Cn As New SqlConnection(ConStr)
        Dim Cmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim SDA As New SqlClient.SqlDataAdapter

        Cmd.Connection = Cn
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = " select * from SettingAccount where BranchNo=@BranchNo"
        Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        SDA.SelectCommand = Cmd
        SDA.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Calls the InsertTranDay stored procedure on the accounting connection to post a sale. The
    ''' inputs are the invoice number, the invoice voucher type, the cash, tax and sales accounts,
    ''' the paid value, the tax and the total. Returns 1 if the call completed without an exception.
    ''' </summary>
    Public Shared Function InsertTranDay(ByVal InvNO As Object, ByVal SettingVtinv As Object, ByVal SettingCashAccount As Object, ByVal Sell_Date As Object, ByVal PaidValue As Object, ByVal Month As Object, ByVal Year As Object, ByVal SettingTax16 As Object, ByVal Tax As Object, ByVal SettingSalesAccount As Object, ByVal Tot As Object) As Integer
        Dim Cn As New SqlConnection(ConStrAccount)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn

        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "InsertTranDay"
        Cmd.Parameters.AddWithValue("@InvNO", InvNO)
        Cmd.Parameters.AddWithValue("@SettingVtinv", SettingVtinv)
        Cmd.Parameters.AddWithValue("@SettingCashAccount", SettingCashAccount)
        Cmd.Parameters.AddWithValue("@Sell_Date", Convert.ToDateTime(Sell_Date))
        Cmd.Parameters.AddWithValue("@PaidValue", PaidValue)
        ' @Month and @year are derived from Sell_Date, so the Month and Year arguments are not
        ' sent to the procedure. Sell_Date must be convertible by Convert.ToDateTime, and that
        ' conversion happens before the Try, so a bad value throws to the caller.
        Cmd.Parameters.AddWithValue("@Month", Convert.ToDateTime(Sell_Date).Month)
        Cmd.Parameters.AddWithValue("@year", Convert.ToDateTime(Sell_Date).Year)
        Cmd.Parameters.AddWithValue("@SettingTax16", SettingTax16)
        Cmd.Parameters.AddWithValue("@Tax", Tax)
        Cmd.Parameters.AddWithValue("@SettingSalesAccount", SettingSalesAccount)
        Cmd.Parameters.AddWithValue("@Tot ", Tot)
        Dim TranOK As Integer = 0
        ' The procedure's return code is captured in this parameter, but the result of this method
        ' depends only on whether ExecuteNonQuery threw.
        Cmd.Parameters.AddWithValue("ReturnValue", TranOK)
        Cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Cn.Open()
            Cmd.ExecuteNonQuery()
            TranOK = 1
            Return TranOK
        Catch ex As Exception
            ' The Catch sets TranOK but does not return. After the Finally, control reaches the
            ' end of the function, which returns the Integer default 0.
            TranOK = 0
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try

    End Function
End Class
