' Stores and reads payment-card configuration in SQL Server. Card settings go through a stored
' procedure. Per-provider setup rows live in SetUpScreenDetails, keyed by a process ID and a
' payment ID. An authorize-settings row goes to its own table. Every method opens its own
' connection from SharedModule.ConStr, so calls share no state. The provider save and update
' methods write different subsets of the same SetUpScreenDetails columns, and each Get method
' selects only the subset its provider uses. Database errors raised inside the Try blocks are
' caught: writers then return False and readers return whatever the table holds.
Imports System.Data.SqlClient

Public Class CardsData

#Region "Credit/Debit"

#Region "New Card"
    ''' <summary>
    ''' Returns True when the stored procedure runs without error and False on any exception inside
    ''' Try. Setup work before Try, including the Encrypt calls, is outside that handling, so an
    ''' error there still reaches the caller.
    ''' </summary>
    Public Shared Function Add_CardSetting(ByVal AccountID As String, ByVal txtSecretKey As String, ByVal cmbMode As String, ByVal BankID As Integer, ByVal ZipCode As Integer, ByVal TamplateForm As Integer, ByVal FtpURL As String, ByVal FtpUserName As String, ByVal FtpPwd As String, ByVal Comp_ID As Integer, ByVal BranchID As Integer, ByVal PathTransfer As String) As Boolean
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        ' With CommandType.StoredProcedure, CommandText is the procedure name and each parameter
        ' binds by its @ name.
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_AddNew_CardSettings"
        Command.Parameters.AddWithValue("@AccountID", AccountID)
        Command.Parameters.AddWithValue("@SecretKey", txtSecretKey)
        Command.Parameters.AddWithValue("@mode", cmbMode)
        Command.Parameters.AddWithValue("@BankID", BankID)
        Command.Parameters.AddWithValue("@ZipCode", ZipCode)
        Command.Parameters.AddWithValue("@TamplateForm", TamplateForm)
        ' The FTP URL, user name, password and PathTransfer are passed through
        ' SharedModule.Encrypt before being stored. AccountID and the secret key are sent as
        ' given.
        Command.Parameters.AddWithValue("@FtpURL", SharedModule.Encrypt(FtpURL))
        Command.Parameters.AddWithValue("@FtpUserName", SharedModule.Encrypt(FtpUserName))
        Command.Parameters.AddWithValue("@FtpPwd", SharedModule.Encrypt(FtpPwd))
        Command.Parameters.AddWithValue("@Comp_ID", Comp_ID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@PathTransfer", SharedModule.Encrypt(PathTransfer))

        Try
            Connection.Open()
            Command.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            ' The exception is discarded; the caller only sees False.
            Return False
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads every column and row of CardsSettings. If the query fails, the empty Catch lets the
    ''' function return the table as it stands, usually empty with no columns.
    ''' </summary>
    Public Shared Function GetCardSetting() As DataTable
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Dim Dt As New DataTable
        Try
            Dim CGS As New SqlCommand
            Dim SDA As New SqlDataAdapter
            CGS.Connection = Connection
            CGS.CommandText = "SELECT * from CardsSettings"
            SDA.SelectCommand = CGS
            SDA.Fill(Dt)
            ' These Dispose calls run only on the success path; after an exception they are
            ' skipped.
            CGS.Dispose()
            SDA.Dispose()
        Catch ex As Exception
        End Try
        Return Dt
    End Function

#End Region

#Region "CreditDebit (TSYS)"
    Public Shared Function SaveSetUpScreen(ByVal ProcessingID As Integer, ByVal PaymentID As Integer, ByVal PrimaryURL As String, ByVal AuthCode As String, ByVal SecondorayURL As String, ByVal Factor1 As String, ByVal PortNo As String, ByVal Factor2 As String, ByVal POSID As String, ByVal TimeOut As String, ByVal RoutingId As String, ByVal chk_ProcessDebit As Boolean, ByVal chk_RequireCVV2 As Boolean, ByVal IsActive As Boolean) As Boolean
        Dim ReturnValue As Integer
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Try
            Dim Command As New SqlCommand
            Command.Connection = Connection
            ' SetUPID is computed inside the insert as the table's highest SetUPID plus one. With
            ' an empty table, isnull turns NULL into 0, so the first row gets 1; with a current
            ' maximum of 7, the new row gets 8.
            Command.CommandText = "insert into SetUpScreenDetails (Process_ID,PaymentID ,SetUPID ,PrimaryURL,AuthCode,SecondorayURL,Factor1,PortNo,Factor2,POSID,TimeOut,RoutingId,chk_ProcessDebit,chk_RequireCVV2, Notes, IsActive)values(@Process_ID,@PaymentID ,(select isnull(MAX(SetUPID),0)+1 from SetUpScreenDetails),@PrimaryURL,@AuthCode,@SecondorayURL,@Factor1,@PortNo,@Factor2,@POSID,@TimeOut,@RoutingId,@chk_ProcessDebit,@hk_RequireCVV2,@Notes,@IsActive)"
            Command.Parameters.AddWithValue("@Process_ID", ProcessingID)
            Command.Parameters.AddWithValue("@PaymentID", PaymentID)
            Command.Parameters.AddWithValue("@PrimaryURL", PrimaryURL)
            Command.Parameters.AddWithValue("@AuthCode", AuthCode)
            Command.Parameters.AddWithValue("@SecondorayURL", SecondorayURL)
            Command.Parameters.AddWithValue("@Factor1", Factor1)
            Command.Parameters.AddWithValue("@PortNo", PortNo)
            Command.Parameters.AddWithValue("@Factor2", Factor2)
            Command.Parameters.AddWithValue("@POSID", POSID)
            Command.Parameters.AddWithValue("@TimeOut", TimeOut)
            Command.Parameters.AddWithValue("@RoutingId", RoutingId)
            Command.Parameters.AddWithValue("@chk_ProcessDebit", chk_ProcessDebit)
            Command.Parameters.AddWithValue("@hk_RequireCVV2", chk_RequireCVV2)
            ' Notes is always written as the fixed label CreditDebit/TSYS.
            Command.Parameters.AddWithValue("@Notes", "CreditDebit/TSYS")
            Command.Parameters.AddWithValue("@IsActive", IsActive)
            ' The result is the row count that ExecuteNonQuery returns.
            Connection.Open()
            ReturnValue = Command.ExecuteNonQuery()
            ' Closing here and again in Finally is harmless, because Finally checks the state
            ' first.
            If Connection.State = ConnectionState.Open Then Connection.Close()
            Return (ReturnValue <> 0)
        Catch ex As Exception
        Finally
            ' If an exception occurs, the empty Catch lets execution reach End Function without a
            ' Return. The function then yields False, the Boolean default.
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the TSYS columns for every row matching both keys. If the query fails, it returns an
    ''' empty table instead.
    ''' </summary>
    Public Shared Function GetSetUpScreen(ByVal Process_ID As Integer, ByVal PaymentID As Integer) As DataTable
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Dim Dt As New DataTable
        Try
            Dim Comand As New SqlClient.SqlCommand
            Dim DataAdaptoer As New SqlClient.SqlDataAdapter
            Comand.Connection = Connection
            ' isnull maps a NULL IsActive to 0, so callers always read a value rather than DBNull.
            Comand.CommandText = "select Process_ID,PaymentID ,SetUPID ,PrimaryURL,AuthCode,SecondorayURL,Factor1,PortNo,Factor2,POSID,TimeOut,RoutingId,chk_ProcessDebit,chk_RequireCVV2, Notes,isnull(IsActive,0) as IsActive from SetUpScreenDetails where Process_ID=@Process_ID and PaymentID=@PaymentID "
            Comand.Parameters.AddWithValue("@Process_ID", Process_ID)
            Comand.Parameters.AddWithValue("@PaymentID", PaymentID)
            DataAdaptoer.SelectCommand = Comand
            DataAdaptoer.Fill(Dt)
            Comand.Dispose()
            DataAdaptoer.Dispose()
        Catch ex As Exception
        End Try
        Return Dt
    End Function
    ''' <summary>
    ''' Overwrites the TSYS fields of the rows matching Process_ID and PaymentID. Errors inside Try
    ''' make it return False, the Boolean default.
    ''' </summary>
    Public Shared Function UpdateSetUpScreen(ByVal ProcessingID As Integer, ByVal PaymentID As Integer, ByVal PrimaryURL As String, ByVal AuthCode As String, ByVal SecondorayURL As String, ByVal Factor1 As String, ByVal PortNo As String, ByVal Factor2 As String, ByVal POSID As String, ByVal TimeOut As String, ByVal RoutingId As String, ByVal chk_ProcessDebit As Boolean, ByVal chk_RequireCVV2 As Boolean, ByVal IsActive As Boolean) As Boolean
        Dim ReturnValue As Integer
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Try
            Dim Command As New SqlCommand
            Command.Connection = Connection
            ' Process_ID and PaymentID are set to the same values used in the WHERE clause, so the
            ' keys do not change. Every row with that key pair is updated. SetUPID and Notes are
            ' left untouched.
            Command.CommandText = "update SetUpScreenDetails set Process_ID=@Process_ID, PaymentID=@PaymentID ,PrimaryURL=@PrimaryURL,  AuthCode=@AuthCode,SecondorayURL=@SecondorayURL,  Factor1=@Factor1,PortNo=@PortNo,Factor2=@Factor2,POSID=@POSID,TimeOut=@TimeOut,RoutingId=@RoutingId,  chk_ProcessDebit=@chk_ProcessDebit,chk_RequireCVV2=@hk_RequireCVV2,IsActive=@IsActive where Process_ID=@Process_ID and PaymentID=@PaymentID"
            Command.Parameters.AddWithValue("@Process_ID", ProcessingID)
            Command.Parameters.AddWithValue("@PaymentID", PaymentID)
            Command.Parameters.AddWithValue("@PrimaryURL", PrimaryURL)
            Command.Parameters.AddWithValue("@AuthCode", AuthCode)
            Command.Parameters.AddWithValue("@SecondorayURL", SecondorayURL)
            Command.Parameters.AddWithValue("@Factor1", Factor1)
            Command.Parameters.AddWithValue("@PortNo", PortNo)
            Command.Parameters.AddWithValue("@Factor2", Factor2)
            Command.Parameters.AddWithValue("@POSID", POSID)
            Command.Parameters.AddWithValue("@TimeOut", TimeOut)
            Command.Parameters.AddWithValue("@RoutingId", RoutingId)
            Command.Parameters.AddWithValue("@chk_ProcessDebit", chk_ProcessDebit)
            Command.Parameters.AddWithValue("@hk_RequireCVV2", chk_RequireCVV2)
            Command.Parameters.AddWithValue("@IsActive", IsActive)
            Connection.Open()
            ReturnValue = Command.ExecuteNonQuery()
            If Connection.State = ConnectionState.Open Then Connection.Close()
            ' With no matching row, ExecuteNonQuery returns 0 and the method returns False. With
            ' two matching rows it returns 2, which gives True.
            Return (ReturnValue <> 0)


        Catch ex As Exception
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function
#End Region

#Region "CREDIT_DEBIT_First_Data_Nash_North"
    ''' <summary>
    ''' Reads the First Data Nash North columns for the key pair, with IsActive defaulted to 0 when
    ''' NULL. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetSetUpScreen_CreditDebit_First_Data_Nash_North(ByVal Process_ID As Integer, ByVal PaymentID As Integer) As DataTable
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Dim Dt As New DataTable
        Try
            Dim Comand As New SqlClient.SqlCommand
            Dim DataAdaptoer As New SqlClient.SqlDataAdapter
            Comand.Connection = Connection
            Comand.CommandText = " select PrimaryURL,SecondorayURL, Merchant_No,Terminal_No,chk_ProcessDebit,  chk_RequireCVV2,AVS_Id,SupportToken,isnull(IsActive,0)as IsActive from SetUpScreenDetails    where Process_ID=@Process_ID and PaymentID=@PaymentID "
            Comand.Parameters.AddWithValue("@Process_ID", Process_ID)
            Comand.Parameters.AddWithValue("@PaymentID", PaymentID)
            DataAdaptoer.SelectCommand = Comand
            DataAdaptoer.Fill(Dt)
            Comand.Dispose()
            DataAdaptoer.Dispose()
        Catch ex As Exception
        End Try
        Return Dt
    End Function
    ''' <summary>
    ''' Inserts a First Data Nash North setup row, with SetUPID assigned as maximum plus one like
    ''' the TSYS insert. Returns True for a nonzero row count and False on error.
    ''' </summary>
    Public Shared Function SaveSetUpScreen_First_Data_Nash_North(ByVal Process_ID As Integer, ByVal PaymentID As Integer, ByVal PrimaryURL As String, ByVal SecondorayURL As String, ByVal Merchant_No As String,
                                               ByVal Terminal_No As String, ByVal chk_ProcessDebit As Boolean, ByVal chk_RequireCVV2 As Boolean, ByVal AVS_Id As Integer, ByVal SupportToken As Boolean, ByVal Notes As String, ByVal IsActive As Boolean) As Boolean
        Dim ReturnValue As Integer
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Try

            Dim Command As New SqlCommand
            Command.Connection = Connection
            Command.CommandText = " insert into SetUpScreenDetails (Process_ID, PaymentID, SetUPID, PrimaryURL, SecondorayURL, Merchant_No, Terminal_No, chk_ProcessDebit, chk_RequireCVV2, AVS_Id, SupportToken,Notes,IsActive)  values(@Process_ID,@PaymentID, (Select isnull(MAX(SetUPID),0)+1 from SetUpScreenDetails),@PrimaryURL,@SecondorayURL, @Merchant_No,@Terminal_No,@chk_ProcessDebit,@chk_RequireCVV2,@AVS_Id,@SupportToken,@Notes,@IsActive)"
            Command.Parameters.AddWithValue("@Process_ID", Process_ID)
            Command.Parameters.AddWithValue("@PaymentID", PaymentID)
            Command.Parameters.AddWithValue("@PrimaryURL", PrimaryURL)
            Command.Parameters.AddWithValue("@SecondorayURL", SecondorayURL)
            Command.Parameters.AddWithValue("@Merchant_No", Merchant_No)
            Command.Parameters.AddWithValue("@Terminal_No", Terminal_No)
            Command.Parameters.AddWithValue("@chk_ProcessDebit", chk_ProcessDebit)
            Command.Parameters.AddWithValue("@chk_RequireCVV2", chk_RequireCVV2)
            Command.Parameters.AddWithValue("@AVS_Id", AVS_Id)
            Command.Parameters.AddWithValue("@SupportToken", SupportToken)
            ' Notes is always stored as the fixed label CreditDebit/First_Data_Nash_North.
            Command.Parameters.AddWithValue("@Notes", "CreditDebit/First_Data_Nash_North")
            Command.Parameters.AddWithValue("@IsActive", IsActive)
            Connection.Open()
            ReturnValue = Command.ExecuteNonQuery()
            If Connection.State = ConnectionState.Open Then Connection.Close()
            Return (ReturnValue <> 0)
        Catch ex As Exception
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Updates the First Data Nash North fields of every row matching both keys. It returns False
    ''' when no row matched or an error was caught.
    ''' </summary>
    Public Shared Function UpdateSetUpScreen_CreditDebit_First_Data_Nash_North(ByVal Process_ID As Integer, ByVal PaymentID As Integer, ByVal PrimaryURL As String, ByVal SecondorayURL As String, ByVal Merchant_No As String,
                                          ByVal Terminal_No As String, ByVal chk_ProcessDebit As Boolean, ByVal chk_RequireCVV2 As Boolean, ByVal AVS_Id As Integer, ByVal SupportToken As Boolean, ByVal Notes As String, ByVal IsActive As Boolean) As Boolean
        Dim ReturnValue As Integer
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Try
            Dim Command As New SqlCommand

            Command.Connection = Connection
            ' Process_ID, PaymentID, SetUPID and Notes keep their stored values; only the listed
            ' provider fields and IsActive change.
            Command.CommandText = " update  SetUpScreenDetails  set PrimaryURL=@PrimaryURL, SecondorayURL =@SecondorayURL, Merchant_No =@Merchant_No,  Terminal_No =@Terminal_No, chk_ProcessDebit =@chk_ProcessDebit, chk_RequireCVV2 =@chk_RequireCVV2, AVS_Id =@AVS_Id  ,SupportToken=@SupportToken,IsActive=@IsActive where Process_ID=@Process_ID and PaymentID=@PaymentID"
            Command.Parameters.AddWithValue("@Process_ID", Process_ID)
            Command.Parameters.AddWithValue("@PaymentID", PaymentID)
            Command.Parameters.AddWithValue("@PrimaryURL", PrimaryURL)
            Command.Parameters.AddWithValue("@SecondorayURL", SecondorayURL)
            Command.Parameters.AddWithValue("@Merchant_No", Merchant_No)
            Command.Parameters.AddWithValue("@Terminal_No", Terminal_No)
            Command.Parameters.AddWithValue("@chk_ProcessDebit", chk_ProcessDebit)
            Command.Parameters.AddWithValue("@chk_RequireCVV2", chk_RequireCVV2)
            Command.Parameters.AddWithValue("@AVS_Id", AVS_Id)
            Command.Parameters.AddWithValue("@SupportToken", SupportToken)
            Command.Parameters.AddWithValue("@Notes", "CreditDebit/First_Data_Nash_North")
            Command.Parameters.AddWithValue("@IsActive", IsActive)
            Connection.Open()
            ReturnValue = Command.ExecuteNonQuery()
            If Connection.State = ConnectionState.Open Then Connection.Close()
            Return (ReturnValue <> 0)
        Catch ex As Exception
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function

#End Region

#Region "BluePay"
    ''' <summary>
    ''' Reads the BluePay columns for the key pair. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetSetUpScreen_CreditDebit_BluePay(ByVal Process_ID As Integer, ByVal PaymentID As Integer) As DataTable
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Dim Dt As New DataTable
        Try
            Dim Comand As New SqlClient.SqlCommand
            Dim DataAdaptoer As New SqlClient.SqlDataAdapter
            Comand.Connection = Connection
            ' Unlike the other readers, IsActive is selected without isnull, so a NULL arrives as
            ' DBNull and callers must test for it.
            Comand.CommandText = " select AccountID,RoutingNm, Mode,SecretKey,IsActive,CommisionValue from SetUpScreenDetails   where Process_ID=@Process_ID and PaymentID=@PaymentID "
            Comand.Parameters.AddWithValue("@Process_ID", Process_ID)
            Comand.Parameters.AddWithValue("@PaymentID", PaymentID)
            DataAdaptoer.SelectCommand = Comand
            DataAdaptoer.Fill(Dt)
            Comand.Dispose()
            DataAdaptoer.Dispose()
        Catch ex As Exception
        End Try
        Return Dt
    End Function
    ''' <summary>
    ''' Inserts a BluePay setup row, with SetUPID assigned as maximum plus one and no Notes value.
    ''' Returns True for a nonzero row count and False on error.
    ''' </summary>
    Public Shared Function SaveSetUpScreen_SaveSetUpScreen_CreditDebit_BluePay(ByVal Process_ID As Integer, ByVal PaymentID As Integer, ByVal AccountId As String, ByVal RoutingNm As String, ByVal Mode As String, ByVal SecretKey As String, ByVal IsActive As Boolean, ByVal CommisionValue As Decimal) As Boolean
        Dim ReturnValue As Integer
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Try
            Dim Command As New SqlCommand
            Command.Connection = Connection
            Command.CommandText = "insert into SetUpScreenDetails ( Process_ID, PaymentID,SetUPID, AccountId, RoutingNm, Mode, SecretKey,IsActive,CommisionValue)values  (@Process_ID, @PaymentID, (Select isnull(MAX(SetUPID),0)+1 from SetUpScreenDetails)  , @AccountId, @RoutingNm,@Mode, @SecretKey,@IsActive,@CommisionValue) "
            Command.Parameters.AddWithValue("@Process_ID", Process_ID)
            Command.Parameters.AddWithValue("@PaymentID", PaymentID)
            Command.Parameters.AddWithValue("@AccountId", AccountId)
            ' Parameters bind by name, so adding @Mode before @RoutingNm does not affect which
            ' column receives which value.
            Command.Parameters.AddWithValue("@Mode", Mode)
            Command.Parameters.AddWithValue("@RoutingNm", RoutingNm)
            Command.Parameters.AddWithValue("@SecretKey", SecretKey)
            Command.Parameters.AddWithValue("@IsActive", IsActive)
            Command.Parameters.AddWithValue("@CommisionValue", CommisionValue)
            Connection.Open()
            ReturnValue = Command.ExecuteNonQuery()
            If Connection.State = ConnectionState.Open Then Connection.Close()
            Return (ReturnValue <> 0)

        Catch ex As Exception
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' The parameters have no declared types, so each one is an Object. AddWithValue then picks the
    ''' SQL type from each value's runtime type, for example Decimal for a Decimal CommisionValue.
    ''' </summary>
    Public Shared Function UpdateSetUpScreen_CreditDebit_BluePay(ByVal Process_ID, ByVal PaymentID, ByVal AccountId, ByVal RoutingNm, ByVal Mode, ByVal SecretKey, ByVal IsActive, ByVal CommisionValue) As Boolean

        Dim Flage As Boolean = False
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Try
            Dim Command As New SqlCommand
            Command.Connection = Connection
            Command.CommandText = " update  SetUpScreenDetails  set AccountId=@AccountId, RoutingNm=@RoutingNm, Mode=@Mode, SecretKey=@SecretKey,IsActive=@IsActive,CommisionValue=@CommisionValue where Process_ID=@Process_ID and PaymentID=@PaymentID "
            Command.Parameters.AddWithValue("@Process_ID", Process_ID)
            Command.Parameters.AddWithValue("@PaymentID", PaymentID)
            Command.Parameters.AddWithValue("@AccountId", AccountId)
            Command.Parameters.AddWithValue("@RoutingNm", RoutingNm)
            Command.Parameters.AddWithValue("@Mode", Mode)
            Command.Parameters.AddWithValue("@SecretKey", SecretKey)
            Command.Parameters.AddWithValue("@IsActive", IsActive)
            Command.Parameters.AddWithValue("@CommisionValue", CommisionValue)
            Connection.Open()
            ' The affected-row count is not read.
            Command.ExecuteNonQuery()
            If Connection.State = ConnectionState.Open Then Connection.Close()
            ' True means only that no exception occurred. An update that matches no rows still
            ' returns True here, unlike the TSYS and First Data Nash North updates.
            Flage = True
        Catch ex As Exception
            Flage = False
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
        Return Flage
    End Function

#End Region

#Region "Credit_Authorize "

    ''' <summary>
    ''' Inserts one row into Credit_Authorize with the four values as given. No key or existing-row
    ''' check is made, so each call adds another row.
    ''' </summary>
    Public Shared Function SaveSetUpScreen_SaveSetUpScreen_CreditDebit_Authorize(ByVal TransactionKey As Integer, ByVal ApiLoginID As String, ByVal DeducationCommission As String, ByVal IsActive As Integer) As Boolean
        Dim ReturnValue As Integer
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Try
            Dim Command As New SqlCommand
            Command.Connection = Connection
            Command.CommandText = "insert into Credit_Authorize (TransactionKey,ApiLoginID, DeducationCommission,IsActive)values  (@TransactionKey, @ApiLoginID, @DeducationCommission,@IsActive)"
            Command.Parameters.AddWithValue("@TransactionKey", TransactionKey)
            Command.Parameters.AddWithValue("@ApiLoginID", ApiLoginID)
            Command.Parameters.AddWithValue("@DeducationCommission", DeducationCommission)
            Command.Parameters.AddWithValue("@IsActive", IsActive)
            Connection.Open()
            ReturnValue = Command.ExecuteNonQuery()
            If Connection.State = ConnectionState.Open Then Connection.Close()
            ' One inserted row gives ExecuteNonQuery a result of 1 and the method returns True. A
            ' caught exception makes it return False, the Boolean default.
            Return (ReturnValue <> 0)

        Catch ex As Exception
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function

#End Region
#End Region

End Class
