' Supplier records are kept in two places: the Acc_AccountDetail ledger and the Suppliers table.
' Insert, update and delete write the ledger row keyed by the supplier ID. SelectId and
' UpdateAllSupplierId build a supplier's account code and store it in Suppliers.Acc, and
' GetSupplerAcc reads that code back. Writes return 1/0 or True/False and swallow exceptions. The
' reads let exceptions escape, including when no matching row exists.
Imports System.Data.SqlClient
Imports POSDataAccess.SharedModule
Public Class SupplierNewData
    ''' <summary>
    ''' Uses the ConStrAccount connection, like UpdateSupplierAcc. Returns 1 even when no row
    ''' matched the ID, since the affected-row count is ignored. Any exception gives 0.
    ''' </summary>
    Public Shared Function DeleteSupplier(ByVal Sup_ID) As Integer
        Dim Conn As New SqlConnection(ConStrAccount)
        Dim Comm As New SqlCommand
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Comm.CommandText = "DELETE FROM  Acc_AccountDetail WHERE AccountDetailID =@Sup_ID "


        Comm.Parameters.AddWithValue("@Sup_ID", Sup_ID)
        Try
            Conn.Open()
            Comm.ExecuteNonQuery()

            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Creates the supplier's ledger row with many fixed values. The one name fills both the Ar and
    ''' En name columns. V_Sup_Phone1 fills both Cust_Tel and Phone2. AccSupID fills both
    ''' AccountChartID and AccountDetaiConvertor. Returns 1 on success and 0 on any exception, such
    ''' as a duplicate ID being rejected by the database.
    ''' </summary>
    Public Shared Function InsertSupplier(ByVal V_Sup_ID As String, Optional ByVal V_Sup_Name As String = "", Optional ByVal V_Sup_Address As String = "", Optional ByVal V_Sup_Phone1 As String = "", Optional ByVal V_Sup_Fax As String = "", Optional ByVal V_Sup_Email As String = "", Optional ByVal V_Notes As String = "", Optional ByVal AccSupID As String = "", Optional ByVal AccountDetaiSalesMan As Integer = 1, Optional ByVal AccountDetaiAge As Integer = 0, Optional ByVal V_Cust_Max As Integer = 0, Optional CompanyID As Integer = 1, Optional BranchID As Integer = 1) As Integer
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Comm.CommandText = "INSERT INTO Acc_AccountDetail (AccountDetailID,AccountDetailNameAr,AccountDetailNameEn,AccountDetaiNotes, Cust_Addres, Cust_Tel, Email, Fax,Phone2,AccountChartID,AccountDetaiBalance, AccountDetaiBalanceCurrency,Cust_Max,AccountDetaiConvertor,CostCenterID, AccountTypeCust,RegionID,TypeAccount,CompanyType,DisableAccount,IsReceivable,ISCheck,RegistrationDate,dateCRno,  CommNameDate,CommBrandDate,AccountTypeID,DeptOrCredit,BudgetIncome,AccountDetaiSalesMan,AccountDetaiAge,Cust_Max_ok,
           AccountCust,CompanyID,BranchID)  VALUES(@AccountDetailID,@AccountDetailNameAr,@AccountDetailNameEn,@AccountDetaiNotes, @Cust_Addres, @Cust_Tel, @Email, @Fax, @Phone2,@AccountChartID,@AccountDetaiBalance,@AccountDetaiBalanceCurrency,@Cust_Max,@AccountDetaiConvertor,@CostCenterID,@AccountTypeCust,@RegionID,@TypeAccount,@CompanyType,@DisableAccount,@IsReceivable,@ISCheck,@RegistrationDate,@dateCRno,@CommNameDate,
@CommBrandDate,@AccountTypeID,@DeptOrCredit,@BudgetIncome,@AccountDetaiSalesMan,@AccountDetaiAge,@Cust_Max_ok,@AccountCust
,@CompanyID,@BranchID)"
        ' CompanyID and BranchID default to 1 when the caller omits them.
        Comm.Parameters.AddWithValue("@CompanyID", CompanyID)
        Comm.Parameters.AddWithValue("@BranchID", BranchID)
        Comm.Parameters.AddWithValue("@DisableAccount", False)
        Comm.Parameters.AddWithValue("@IsReceivable", True)
        Comm.Parameters.AddWithValue("@ISCheck", False)
        Comm.Parameters.AddWithValue("@AccountTypeID", 3)
        Comm.Parameters.AddWithValue("@DeptOrCredit", 2)
        Comm.Parameters.AddWithValue("@BudgetIncome", 2)


        Comm.Parameters.AddWithValue("@AccountDetailID", V_Sup_ID)
        Comm.Parameters.AddWithValue("@AccountDetailNameAr", V_Sup_Name)
        Comm.Parameters.AddWithValue("@AccountDetailNameEn", V_Sup_Name)
        Comm.Parameters.AddWithValue("@AccountDetaiNotes", V_Notes)
        Comm.Parameters.AddWithValue("@Cust_Addres", V_Sup_Address)
        Comm.Parameters.AddWithValue("@Cust_Tel", V_Sup_Phone1)
        Comm.Parameters.AddWithValue("@Email", V_Sup_Email)
        Comm.Parameters.AddWithValue("@Fax", V_Sup_Fax)
        Comm.Parameters.AddWithValue("@Phone2", V_Sup_Phone1)
        Comm.Parameters.AddWithValue("@AccountChartID", AccSupID)
        ' A new supplier starts with zero balance in both the base and the currency columns.
        Comm.Parameters.AddWithValue("@AccountDetaiBalance", 0)
        Comm.Parameters.AddWithValue("@AccountDetaiBalanceCurrency", 0)
        Comm.Parameters.AddWithValue("@Cust_Max", V_Cust_Max)

        Comm.Parameters.AddWithValue("@AccountDetaiConvertor", AccSupID)
        Comm.Parameters.AddWithValue("@CostCenterID", 1)
        Comm.Parameters.AddWithValue("@AccountTypeCust", 2)
        Comm.Parameters.AddWithValue("@RegionID", 1)
        Comm.Parameters.AddWithValue("@TypeAccount", False)
        Comm.Parameters.AddWithValue("@CompanyType", -1)

        ' All four date columns get the same current local time at insert.
        Comm.Parameters.AddWithValue("@RegistrationDate", Date.Now)
        Comm.Parameters.AddWithValue("@dateCRno", Date.Now)
        Comm.Parameters.AddWithValue("@CommNameDate", Date.Now)
        Comm.Parameters.AddWithValue("@CommBrandDate", Date.Now)
        Comm.Parameters.AddWithValue("@AccountDetaiSalesMan", AccountDetaiSalesMan)
        Comm.Parameters.AddWithValue("@AccountDetaiAge", AccountDetaiAge)
        Comm.Parameters.AddWithValue("@Cust_Max_ok", False)
        Comm.Parameters.AddWithValue("@AccountCust", True)

        Try
            Conn.Open()
            Comm.ExecuteNonQuery()

            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' The adapter opens and closes the connection itself, so no explicit Open is needed.
    ''' Exceptions are not caught here.
    ''' </summary>
    Public Shared Function SelectAllSupplier() As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim DT As New DataTable
        Dim DA As New SqlDataAdapter
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Comm.CommandText = "select * from Suppliers"

        DA.SelectCommand = Comm
        DA.Fill(DT)
        Return DT
    End Function

    ''' <summary>
    ''' The account code is built from SuppIdSetting and the padded ID, then written into
    ''' Suppliers.Acc for that supplier. Returns 1 even if no row was updated.
    ''' </summary>
    Public Shared Function UpdateAllSupplierId(ByVal SuppId, ByVal SuppIdSetting) As Integer
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Comm.CommandText = "update Suppliers set Acc=@a where Sup_ID=@SuppId"

        ' This call runs outside the Try, so a failure in SelectId, such as an unknown supplier,
        ' propagates instead of returning 0.
        Dim a = SelectId(SuppId, SuppIdSetting)
        Comm.Parameters.AddWithValue("@a", a.ToString)
        Comm.Parameters.AddWithValue("@SuppId", SuppId)
        Try
            Conn.Open()
            Comm.ExecuteNonQuery()

            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Left-pads the ID to five digits and prefixes the setting value. For example, Sup_ID 42 with
    ''' setting 21 gives '00042', then "2100042". IDs longer than five digits keep only their last
    ''' five.
    ''' </summary>
    Public Shared Function SelectId(ByVal SuppId, ByVal SuppIdSetting) As String
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim DT As New DataTable
        Dim DA As New SqlDataAdapter
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Comm.CommandText = "SELECT DISTINCT  RIGHT('00000'+CAST(ISNULL(Sup_ID,0) AS VARCHAR),5) as Id FROM Suppliers  where Sup_ID=@SuppId"
        Comm.Parameters.AddWithValue("@SuppId", SuppId)
        DA.SelectCommand = Comm
        DA.Fill(DT)
        ' Rows(0) requires a matching supplier. With no row, indexing raises an exception to the
        ' caller.
        Return SuppIdSetting.ToString + DT.Rows(0)("Id").ToString
    End Function

    ''' <summary>
    ''' Returns the code stored by UpdateAllSupplierId. A NULL Acc becomes "". A missing supplier
    ''' raises an exception at Rows(0).
    ''' </summary>
    Public Shared Function GetSupplerAcc(ByVal SuppId) As String
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim DT As New DataTable
        Dim DA As New SqlDataAdapter
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Comm.CommandText = "SELECT Acc FROM Suppliers   where Sup_ID=@SuppId"
        Comm.Parameters.AddWithValue("@SuppId", SuppId)
        DA.SelectCommand = Comm
        DA.Fill(DT)
        If IsDBNull(DT.Rows(0)("Acc")) = True Then Return ""
        Return DT.Rows(0)("Acc")
    End Function

    ''' <summary>
    ''' Updates only the contact, notes and age columns, matching on AccountDetailID. Like
    ''' InsertSupplier, the name goes to both name columns and Phone1 to both phone columns. Returns
    ''' True even when no row matched. Any exception gives False.
    ''' </summary>
    Public Shared Function UpdateSupplierAcc(ByVal V_Sup_ID As String, Optional ByVal V_Sup_Name As String = "", Optional ByVal V_Sup_Address As String = "", Optional ByVal V_Sup_Phone1 As String = "", Optional ByVal V_Sup_Fax As String = "", Optional ByVal V_Sup_Email As String = "", Optional ByVal V_Notes As String = "", Optional ByVal AccountDetaiAge As Integer = 0) As Boolean
        Dim Conn As New SqlConnection(ConStrAccount)
        Dim Comm As New SqlCommand
        Comm.Connection = Conn
        Comm.CommandText = " UPDATE    Acc_AccountDetail SET  AccountDetailNameAr = @AccountDetailNameAr, AccountDetailNameEn = @AccountDetailNameEn, AccountDetaiNotes = @AccountDetaiNotes,  Cust_Addres = @Cust_Addres, Cust_Tel = @Cust_Tel, Email = @Email, Fax = @Fax,Phone2=@Phone2 ,AccountDetaiAge=@AccountDetaiAge  WHERE (AccountDetailID =@AccountDetailID) "

        Comm.Parameters.AddWithValue("@AccountDetailID", V_Sup_ID)
        Comm.Parameters.AddWithValue("@AccountDetailNameAr", V_Sup_Name)
        Comm.Parameters.AddWithValue("@AccountDetailNameEn", V_Sup_Name)
        Comm.Parameters.AddWithValue("@AccountDetaiNotes", V_Notes)
        Comm.Parameters.AddWithValue("@Cust_Addres", V_Sup_Address)
        Comm.Parameters.AddWithValue("@Cust_Tel", V_Sup_Phone1)
        Comm.Parameters.AddWithValue("@Email", V_Sup_Email)
        Comm.Parameters.AddWithValue("@Fax", V_Sup_Fax)
        Comm.Parameters.AddWithValue("@Phone2", V_Sup_Phone1)
        Comm.Parameters.AddWithValue("@AccountDetaiAge", AccountDetaiAge)

        Try
            Conn.Open()

            Comm.ExecuteScalar()
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Reads the branch-1 supplier setting, a likely source for SuppIdSetting. The value is
    ''' implicitly converted to Integer. An empty table or a NULL value raises an exception to the
    ''' caller.
    ''' </summary>
    Public Shared Function GetSuppAccSetting() As Integer
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim DT As New DataTable
        Dim DA As New SqlDataAdapter
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Comm.CommandText = "SELECT Suppliers   FROM SettingAccount  where BranchNo= 1"
        DA.SelectCommand = Comm
        DA.Fill(DT)
        Return DT.Rows(0)("Suppliers")
    End Function
End Class
