Imports System.Data.SqlClient

Partial Public Class CustomerData
    ''' <summary>
    ''' Returns the highest Cust_ID stored for the company, or 0 when no row qualifies. With IsEBT
    ''' False only IDs below 1000000 are considered; with IsEBT True every ID of the company counts.
    ''' For example, IDs 5, 12 and 1000003 give 12 normally and 1000003 with IsEBT True. Errors are
    ''' rethrown to the caller after the Finally block has closed the connection.
    ''' </summary>
    Public Shared Function GetMaxCustID(ByVal CompID As Integer, ByVal BranchID As Integer, Optional ByVal IsEBT As Boolean = False) As Integer
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim CMD As New SqlCommand
        ' The two query texts differ only in the Cust_ID ceiling; the parameter binding and
        ' execution that follow are shared by both variants.
        If Not IsEBT Then
            CMD.CommandText = "SELECT MAX(Cust_ID) AS MaxCustID FROM Customers WHERE Cust_ID<1000000 
and CompID=@CompID "
        Else
            CMD.CommandText = "SELECT MAX(Cust_ID) AS MaxCustID FROM Customers WHERE CompID=@CompID "
        End If
        CMD.Connection = MyConnection
        Try
            CMD.Parameters.AddWithValue("@CompID", CompID)
            CMD.Parameters.AddWithValue("@BranchID", BranchID)
            MyConnection.Open()
            ' MAX over zero matching rows still yields one row holding NULL, which arrives as
            ' DBNull, so a company with no qualifying customers maps to 0 here instead of failing
            ' inside CInt. The Else branch calls ExecuteScalar again to fetch the value, so the
            ' query runs twice whenever a maximum exists.
            If IsDBNull(CMD.ExecuteScalar) Then
                GetMaxCustID = 0
            Else
                GetMaxCustID = CInt(CMD.ExecuteScalar)
            End If
        Catch
            ' The bare Throw keeps the original exception and stack trace; the Finally block still
            ' closes the connection before the exception leaves the method.
            Throw
        Finally
            MyConnection.Close()
        End Try
        CMD.Dispose()
    End Function

    Public Shared Function AddCustomer(ByVal CustID As Integer, ByVal CustGrpNo As Integer, ByVal CustSSN As String, _
                                   ByVal CustName As String, ByVal CustPhone As String, ByVal CustFax As String, _
                                   ByVal CustAddress As String, ByVal CustEmail As String, ByVal Notes As String, _
                                   ByVal ContactPerson As String, ByVal ContactSSN As String, _
                                   ByVal ContactMobile As String, ByVal ContactEmail As String, _
                                   ByVal CustMax As Double, ByVal CustStatusNo As Integer, ByVal Discount As Double, _
                                   ByVal CustPayType As Integer, ByVal NeedStamp As Boolean, ByVal TaxType As Integer, _
                                   ByVal PriceType As Integer, ByVal ClientID As Integer _
                                   , ByVal RegisterDate As DateTime, ByVal PointsCard As String, ByVal StartDate As DateTime _
                                   , ByVal EndDate As DateTime, ByVal CustPhone2 As String, ByVal CityID As Integer _
                                   , ByVal RegionID As Integer, ByVal BranchID As Integer, ByVal ExpirationCard As String, ByVal CVV2 As String,
                                   ByVal country As Integer, ByVal ZIP_ID As Integer _
                                   , ByVal ApiVendorId As Integer, ByVal BranchIDCallCenter As Integer, ByVal CopmId As Integer, ByVal PWD As String) As Integer


        'Setup the database connection
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        'Setup the stored procedure command
        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.StoredProcedure
        ' AddWithValue binds by name, so every parameter name below has to match a parameter
        ' declared by SP_AddNew_Customer, and each SQL type is inferred from the .NET type of the
        ' argument.
        Command.CommandText = "SP_AddNew_Customer"
        'Define the parameters needed by the stored procedure and
        'Add the values to the stored procedure parameters
        Command.Parameters.AddWithValue("@CustID", CustID)
        Command.Parameters.AddWithValue("@CustGrpNo", CustGrpNo)
        Command.Parameters.AddWithValue("@CustSSN", CustSSN)
        Command.Parameters.AddWithValue("@CustName", CustName)
        Command.Parameters.AddWithValue("@CustPhone", CustPhone)
        Command.Parameters.AddWithValue("@CustFax", CustFax)
        Command.Parameters.AddWithValue("@CustAddress", CustAddress)
        Command.Parameters.AddWithValue("@CustEmail", CustEmail)
        Command.Parameters.AddWithValue("@Notes", Notes)
        Command.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        Command.Parameters.AddWithValue("@ContactSSN", ContactSSN)
        Command.Parameters.AddWithValue("@ContactMobile", ContactMobile)
        Command.Parameters.AddWithValue("@ContactEmail", ContactEmail)
        Command.Parameters.AddWithValue("@CustMax", CustMax)
        Command.Parameters.AddWithValue("@CustStatusNo", CustStatusNo)
        Command.Parameters.AddWithValue("@Discount", Discount)
        Command.Parameters.AddWithValue("@CustPayType", CustPayType)
        Command.Parameters.AddWithValue("@NeedStamp", NeedStamp)
        Command.Parameters.AddWithValue("@TaxType", TaxType)
        Command.Parameters.AddWithValue("@PriceType", PriceType)
        Command.Parameters.AddWithValue("@ClientID", ClientID)
        Command.Parameters.AddWithValue("@RegisterDate", RegisterDate)
        Command.Parameters.AddWithValue("@PointsCard", PointsCard)
        Command.Parameters.AddWithValue("@StartDate", StartDate)
        Command.Parameters.AddWithValue("@EndDate", EndDate)
        Command.Parameters.AddWithValue("@CustPhone2", CustPhone2)
        Command.Parameters.AddWithValue("@CityID", CityID)
        Command.Parameters.AddWithValue("@RegionID", RegionID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        ' Every "/" is removed from the expiry text before it is sent, so a value typed with a
        ' separator is stored as digits only. This call runs before the Try block, so an
        ' ExpirationCard of Nothing raises a NullReferenceException straight to the caller.
        Command.Parameters.AddWithValue("@ExpirationCard", ExpirationCard.Replace("/", ""))
        Command.Parameters.AddWithValue("@CVV2", CVV2)
        Command.Parameters.AddWithValue("@country", country)
        Command.Parameters.AddWithValue("@ZIP_ID", ZIP_ID)
        Command.Parameters.AddWithValue("@ApiVendorId", ApiVendorId)
        Command.Parameters.AddWithValue("@BranchIDCallCenter", BranchIDCallCenter)
        Command.Parameters.AddWithValue("@CompID", CopmId)
        Command.Parameters.AddWithValue("@PWD", PWD)
        ' The language code is fixed at 1 for every new customer; no argument lets the caller
        ' choose another value.
        Command.Parameters.AddWithValue("@CustLang", 1)

        ' ReturnValue first seeds the ReturnValue-direction parameter added next; its initial 0 is
        ' replaced by the procedure's RETURN code once the command has run, and that parameter's
        ' name does not need to match anything inside the procedure.
        Dim ReturnValue As Integer

        'Add the return value to the stored procedure parameters
        Command.Parameters.AddWithValue("ReturnValue", ReturnValue)
        'Set the direction of the return value
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        ' The return parameter is read only after ExecuteNonQuery completes, because SqlClient
        ' fills return and output parameters at that point.
        Try
            MyConnection.Open()
            Command.ExecuteNonQuery()
            'Get the return value from the stored procedure
            ReturnValue = CInt(Command.Parameters("ReturnValue").Value)
        Catch ex As Exception
            ' Any failure, whether in opening the connection, running the procedure or converting
            ' the result, is reported as 1. This is the same value a procedure that itself returns
            ' 1 would produce.
            ReturnValue = 1
        Finally
            MyConnection.Close()
        End Try
        Return ReturnValue
    End Function


    ''' <summary>
    ''' Updates a customer through SP_Update_Customer. Unlike AddCustomer, it does not read the
    ''' procedure's return value. The result is 0 when the command ran without an exception and -1
    ''' otherwise, so a call that matched no customer still yields 0. PWD defaults to an empty
    ''' string when the caller omits it.
    ''' </summary>
    Public Shared Function UpdateCustomer(ByVal CustID As Integer, ByVal CustGrpNo As Integer, ByVal CustSSN As String, _
                                    ByVal CustName As String, ByVal CustPhone As String, ByVal CustFax As String, _
                                    ByVal CustAddress As String, ByVal CustEmail As String, ByVal Notes As String, _
                                    ByVal ContactPerson As String, ByVal ContactSSN As String, _
                                    ByVal ContactMobile As String, ByVal ContactEmail As String, _
                                    ByVal CustMax As Double, ByVal CustStatusNo As Integer, ByVal Discount As Double, _
                                    ByVal CustPayType As Integer, ByVal NeedStamp As Boolean, ByVal TaxType As Integer, _
                                    ByVal Pricetype As Integer, ByVal ClientID As Integer _
                                    , ByVal RegisterDate As DateTime, ByVal Card As String, ByVal StartDate As DateTime _
                                    , ByVal EndDate As DateTime, ByVal CustPhone2 As String, ByVal CityID As Integer _
                                   , ByVal RegionID As Integer, ByVal BranchID As Integer, ByVal ExpirationCard As String,
                                   ByVal CVV2 As String, ByVal country As Integer, ByVal ZIP_ID As Integer,
                                   ByVal BranchIDCallCenter As Integer, ByVal CompID As Integer, Optional ByVal PWD As String = "") As Integer

        'Setup the database connection
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        'Setup the stored procedure command
        Dim Command As New SqlCommand
        ' Only 0 and -1 are ever stored here; the Int16 widens to Integer on return.
        Dim ReturnValue As Int16 = 0
        Command.Connection = MyConnection
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_Update_Customer"
        'Define the parameters needed by the stored procedure and
        'Add the values to the stored procedure parameters
        Command.Parameters.AddWithValue("@CustID", CustID)
        Command.Parameters.AddWithValue("@CustGrpNo", CustGrpNo)
        Command.Parameters.AddWithValue("@CustSSN", CustSSN)
        Command.Parameters.AddWithValue("@CustName", CustName)
        Command.Parameters.AddWithValue("@CustPhone", CustPhone)
        Command.Parameters.AddWithValue("@CustFax", CustFax)
        Command.Parameters.AddWithValue("@CustAddress", CustAddress)
        Command.Parameters.AddWithValue("@CustEmail", CustEmail)
        Command.Parameters.AddWithValue("@Notes", Notes)
        Command.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        Command.Parameters.AddWithValue("@ContactSSN", ContactSSN)
        Command.Parameters.AddWithValue("@ContactMobile", ContactMobile)
        Command.Parameters.AddWithValue("@ContactEmail", ContactEmail)
        Command.Parameters.AddWithValue("@CustMax", CustMax)
        Command.Parameters.AddWithValue("@CustStatusNo", CustStatusNo)
        Command.Parameters.AddWithValue("@Discount", Discount)
        Command.Parameters.AddWithValue("@CustPayType", CustPayType)
        Command.Parameters.AddWithValue("@NeedStamp", NeedStamp)
        Command.Parameters.AddWithValue("@TaxType", TaxType)
        Command.Parameters.AddWithValue("@Pricetype", Pricetype)
        Command.Parameters.AddWithValue("@ClientID", ClientID)
        Command.Parameters.AddWithValue("@RegisterDate", RegisterDate)
        ' The Card argument binds to @card, whereas AddCustomer sends its card number as
        ' @PointsCard.
        Command.Parameters.AddWithValue("@card", Card)
        Command.Parameters.AddWithValue("@StartDate", StartDate)
        Command.Parameters.AddWithValue("@EndDate", EndDate)
        Command.Parameters.AddWithValue("@CustPhone2", CustPhone2)
        Command.Parameters.AddWithValue("@CityID", CityID)
        Command.Parameters.AddWithValue("@RegionID", RegionID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        ' The expiry is sent exactly as given, without the slash removal that AddCustomer applies.
        Command.Parameters.AddWithValue("@ExpirationCard", ExpirationCard)
        Command.Parameters.AddWithValue("@CVV2", CVV2)
        Command.Parameters.AddWithValue("@country", country)
        Command.Parameters.AddWithValue("@ZIP_ID", ZIP_ID)
        Command.Parameters.AddWithValue("@BranchIDCallCenter", BranchIDCallCenter)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@PWD", PWD)
        Command.Parameters.AddWithValue("@CustLang", 1)

        Try
            MyConnection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            ' Every exception becomes -1 and its message is discarded, so callers cannot tell a
            ' connection failure from a procedure error.
            ReturnValue = -1
        Finally
            MyConnection.Close()
        End Try
        Return ReturnValue

    End Function

    ''' <summary>
    ''' Changes only the address, notes and BranchIDCallCenter of one customer of the company, using
    ''' an inline UPDATE. The function declares no return type and never assigns a result, so
    ''' callers always receive Nothing. Exceptions are swallowed, so the call gives no sign of
    ''' whether a row changed.
    ''' </summary>
    Public Shared Function UpdateCustomerD(ByVal custID As Integer, _
                                    ByVal custAddress As String, _
                                    ByVal notes As String,
                                    ByVal BranchIDCallCenter As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer)


        Dim MyConnection As New SqlConnection(SharedModule.ConStr)


        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.Text
        ' A row is matched on Cust_ID and CompID together, so the same Cust_ID under another
        ' company is left untouched.
        Command.CommandText = "Update Customers set Cust_Address=@CustAddress ,Notes=@Notes,
BranchIDCallCenter=@BranchIDCallCenter where Cust_ID=@CustID and CompID=@CompID "


        Command.Parameters.AddWithValue("@CustID", custID)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Parameters.AddWithValue("@CustAddress", custAddress)
        Command.Parameters.AddWithValue("@Notes", notes)
        Command.Parameters.AddWithValue("@BranchIDCallCenter", BranchIDCallCenter)


        Try

            MyConnection.Open()


            Command.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            MyConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Appends one payment row to RentalCustomer for the company and branch. UpdateCustomerPayment
    ''' later changes its value and status, and SelectAll_RentCustomerPayment lists it. The function
    ''' returns Nothing and swallows any error.
    ''' </summary>
    Public Shared Function InsertCustomerPayment(ByVal ID As Integer, ByVal No As Integer, ByVal P_value As Double,
                ByVal P_Date As Date, ByVal P_Total As Double, ByVal P_type As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer)

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)


        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.Text
        Command.CommandText = "insert into  RentalCustomer(ID,No,P_value,P_Date,P_Total,P_statuse,P_type,CompID,BranchID)values(@ID,@No,@P_value,@P_Date,@P_Total,@P_statuse,@P_type,@CompID,@BranchID)"


        Command.Parameters.AddWithValue("@ID", ID)
        Command.Parameters.AddWithValue("@No", No)
        Command.Parameters.AddWithValue("@P_value", P_value)
        Command.Parameters.AddWithValue("@P_Date", P_Date)
        Command.Parameters.AddWithValue("@P_Total", P_Total)
        Command.Parameters.AddWithValue("@P_type", P_type)
        ' New payment rows always start with status 0. This keeps them deletable by
        ' DeleteCustomerPayment until a status of 1 is written through UpdateCustomerPayment.
        Command.Parameters.AddWithValue("@P_statuse", 0)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)


        Try

            MyConnection.Open()


            Command.ExecuteNonQuery()

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Sets value and status on the payment rows that match ID, No, P_Date, company and branch.
    ''' P_Date is compared for equality, so the date passed must carry the same time part as the
    ''' stored value or no row matches. Errors are swallowed and the result is Nothing.
    ''' </summary>
    Public Shared Function UpdateCustomerPayment(ByVal ID As Integer, ByVal P_value As Double, ByVal No As Integer,
                ByVal P_Date As Date, ByVal P_statuse As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer)

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)


        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.Text
        Command.CommandText = "Update   RentalCustomer Set P_value=@P_value,P_statuse=@P_statuse
where ID=@ID And No=@No  And P_Date=@P_Date And CompID=@CompID And BranchID=@BranchID"


        Command.Parameters.AddWithValue("@ID", ID)
        Command.Parameters.AddWithValue("@P_value", P_value)
        Command.Parameters.AddWithValue("@No", No)
        Command.Parameters.AddWithValue("@P_Date", P_Date)
        Command.Parameters.AddWithValue("@P_statuse", P_statuse)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)


        Try

            MyConnection.Open()


            Command.ExecuteNonQuery()

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Deletes every payment row of number No in the company and branch except those whose
    ''' P_statuse is 1. Rows with a NULL status are also kept, because NULL &lt;&gt; 1 is not true
    ''' in SQL. Example: three rows with statuses 0, 1 and 0 lose the two rows with status 0. Errors
    ''' are swallowed.
    ''' </summary>
    Public Shared Function DeleteCustomerPayment(ByVal No As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer)

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)


        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.Text
        Command.CommandText = "Delete From RentalCustomer where No=@No And P_statuse <> 1 And CompID=@CompID And BranchID=@BranchID"


        Command.Parameters.AddWithValue("@No", No)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)


        Try

            MyConnection.Open()


            Command.ExecuteNonQuery()

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Deletes a customer through SP_Delete_Customer. Unlike most methods in this class, it
    ''' rethrows every exception, so callers see failures. The Finally block closes the connection
    ''' on both paths.
    ''' </summary>
    Public Shared Function DeleteCustomer(ByVal CustID As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer)


        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_Delete_Customer"


        Command.Parameters.AddWithValue("@CustID", CustID)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)


        Try

            MyConnection.Open()


            Command.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            MyConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists ID, name, phone and address of customers whose group is not 1, across all companies,
    ''' because no company condition is applied. NULL group numbers are excluded as well, since NULL
    ''' &lt;&gt; 1 is not true. On an error the DataSet comes back without tables, so reading
    ''' Tables(0) afterwards would throw.
    ''' </summary>
    Public Shared Function SelectAll_RentCustomerInformations() As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "SELECT   Cust_ID,Cust_Name,Cust_Phone,Cust_Address 
FROM   Customers where Cust_Grp_No <> 1 "

        Try

            MyDataAdapter.SelectCommand = MyCommand
            ' SqlDataAdapter.Fill opens a closed connection itself and closes it again when it
            ' finishes. For this reason the fill-based methods of this class need no explicit Open
            ' or Close.
            MyDataAdapter.Fill(MyDataSet)

        Catch ex As Exception

        End Try

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Returns the call rows of ELTS_Calls_Cacher for one extension that are still at IS_Answered =
    ''' 0. UpdateCallCenterPhoneNo moves a row to answered. GetLastCallCenterPhoneNo and
    ''' DeleteCallCenterPhoneNo then work only on answered rows. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetCallCenterPhoneNo(ByVal Extension As String) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "select * from ELTS_Calls_Cacher where To_EXT=@Extension and IS_Answered =0"

        MyCommand.Parameters.AddWithValue("@Extension", Extension)

        Try
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)

        Catch ex As Exception

        End Try

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns the answered calls for an extension, newest first by the computed lastCalling
    ''' column. It connects with SharedModule.ConStr(True) rather than ConStr. Errors give an empty
    ''' table.
    ''' </summary>
    Public Shared Function GetLastCallCenterPhoneNo(ByVal Extension As String) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr(True))

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        ' lastCalling joins two parts: Call_Date, parsed with style 105 (dd-mm-yyyy) into
        ' SMALLDATETIME and converted back to text, and Call_Time. The ORDER BY sorts that text
        ' column, not a date value. A Call_Date that does not fit style 105 makes the conversion
        ' fail, and the swallowed error leaves the table empty.
        MyCommand.CommandText = " Select *, Convert(NVARCHAR(255), Convert(SMALLDATETIME, Call_Date, 105)) + ' ' + Call_Time  as lastCalling   from ELTS_Calls_Cacher  where IS_Answered = 1 And To_EXT =@Extension order by lastCalling desc "

        MyCommand.Parameters.AddWithValue("@Extension", Extension)

        Try
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)

        Catch ex As Exception

        End Try

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Marks one pending call as answered. The row is matched by extension, caller number and the
    ''' date and time strings, which must equal the stored text character for character. Only rows
    ''' still at IS_Answered = 0 are touched, so repeating the call changes nothing. The result is
    ''' Nothing and errors are swallowed.
    ''' </summary>
    Public Shared Function UpdateCallCenterPhoneNo(ByVal Extension As String, ByVal PhoneNm As String,
                                                   ByVal StartCallingDate As String, ByVal StartCallingTime As String)

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)


        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.Text
        Command.CommandText = "Update  ELTS_Calls_Cacher Set IS_Answered =1   where To_EXT=@Extension And IS_Answered =0  And Caller_Number =@PhoneNm and   Call_Date =@StartCallingDate  and  Call_Time =@StartCallingTime "

        Command.Parameters.AddWithValue("@Extension", Extension)
        Command.Parameters.AddWithValue("@PhoneNm", PhoneNm)
        Command.Parameters.AddWithValue("@StartCallingDate", StartCallingDate)
        Command.Parameters.AddWithValue("@StartCallingTime", StartCallingTime)

        Try

            MyConnection.Open()


            Command.ExecuteNonQuery()

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Removes an answered call row, matched in the same way as in UpdateCallCenterPhoneNo. Because
    ''' of the IS_Answered = 1 condition, a call must first be marked answered before this method
    ''' can delete it. Like GetLastCallCenterPhoneNo, it connects with ConStr(True).
    ''' </summary>
    Public Shared Function DeleteCallCenterPhoneNo(ByVal Extension As String, ByVal PhoneNm As String,
                                                   ByVal StartCallingDate As String, ByVal StartCallingTime As String)
        Dim MyConnection As New SqlConnection(SharedModule.ConStr(True))


        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.Text
        Command.CommandText = "delete from   ELTS_Calls_Cacher  where To_EXT=@Extension And IS_Answered =1 And  Caller_Number =@PhoneNm and   Call_Date =@StartCallingDate  and  Call_Time =@StartCallingTime  "

        Command.Parameters.AddWithValue("@Extension", Extension)
        Command.Parameters.AddWithValue("@PhoneNm", PhoneNm)
        Command.Parameters.AddWithValue("@StartCallingDate", StartCallingDate)
        Command.Parameters.AddWithValue("@StartCallingTime", StartCallingTime)
        Try

            MyConnection.Open()


            Command.ExecuteNonQuery()

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Returns the hold_table rows of the customer in the company and branch whose hold_status
    ''' compares equal to 'True', ordered by Hold_Number. An empty table appears both when no row
    ''' exists and when the query failed, and the caller cannot tell the two apart.
    ''' </summary>
    Public Shared Function CheckHoldTableRemoveCustomer(ByVal custID As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "Select * FROM hold_table WHERE customerid = @custID And hold_status = 'True' and  CompID=@CompID and  BranchID = @BranchID ORDER BY Hold_Number"

        MyCommand.Parameters.AddWithValue("@custID", custID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)

        Catch ex As Exception

        End Try

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns all SlaveDTable rows tied to the customer in the company and branch. An empty table
    ''' covers both the no-rows case and a failed query.
    ''' </summary>
    Public Shared Function CheckSlaveDTableRemoveCustomer(ByVal custID As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "Select * FROM SlaveDTable WHERE CustomerID = @custID and CompID=@CompID and BranchID=@BranchID "

        MyCommand.Parameters.AddWithValue("@custID", custID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)

        Catch ex As Exception

        End Try

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns the customer's masterinvoice rows for the company and branch, ordered by Invoice_No.
    ''' It has the same empty-on-error behaviour as the two lookups above.
    ''' </summary>
    Public Shared Function CheckMasterInvRemoveCustomer(ByVal custID As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "SELECT * FROM masterinvoice WHERE Customer_No = @custID  and  CompID = @CompID and  BranchID = @BranchID  ORDER BY Invoice_No"

        MyCommand.Parameters.AddWithValue("@custID", custID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)

        Catch ex As Exception

        End Try

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Lists the RentalCustomer payment rows of number No for the company and branch in ID order;
    ''' these are the rows written by InsertCustomerPayment. Errors give a DataSet without tables.
    ''' </summary>
    Public Shared Function SelectAll_RentCustomerPayment(ByVal No As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "SELECT   ID,No,P_value,P_Date,P_Total,P_statuse,P_type FROM   RentalCustomer Where No=@No and  CompID=@CompID and  BranchID = @BranchID Order By ID "

        MyCommand.Parameters.AddWithValue("@No", No)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataSet)

        Catch ex As Exception

        End Try

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Returns the customer list, optionally limited to one company. The WHERE clause is added only
    ''' when both compId and BranchID differ from -1, so passing just one of them returns every
    ''' company's customers. For example, (5, -1) yields all rows while (5, 3) yields company 5
    ''' only. Errors give a DataSet without tables.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformations(Optional ByVal compId As Integer = -1,
                                  Optional ByVal BranchID As Integer = -1) As DataSet


        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        Dim SQL As String = ""
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        Try
            MyCommand.Connection = MyConnection

            SQL = "Select   Cust_ID, Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Address, Cust_Phone, Cust_Fax, Cust_Email,   Notes, Contact_Person, Contact_SSN, Contact_Mobile, Contact_Email, Cust_Max, Cust_Status_No,   Discount, Cust_Pay_Type, NeedStamp, TaxType, PriceType, Client_Identifier_ID, Register_Date, PointsCard,
StartDate,EndDate,BranchIDCallCenter From Customers "


            ' VB's And evaluates both operands without short-circuiting; here both are plain
            ' comparisons, so this has no side effect.
            If compId <> -1 And BranchID <> -1 Then
                SQL = SQL & " where CompID=@compId "
                MyCommand.Parameters.AddWithValue("@compId", compId)
                MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
            End If

            MyCommand.CommandText = SQL

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataSet)

        Catch ex As Exception

        End Try
        Return MyDataSet
    End Function

    ''' <summary>
    ''' Returns the customer's Cust_Phone as text. A NULL phone comes back as "1" because of
    ''' ISNULL(Cust_Phone,1). An unknown customer makes ExecuteScalar return Nothing, and that is
    ''' what the method returns. On an exception a message box shows the error, and the function
    ''' ends without a Return, so the result is Nothing.
    ''' </summary>
    Public Shared Function Get_phoneNumberOfCustomer(ByVal custId As Integer, ByVal compId As Integer, ByVal branchId As Integer) As String

        Dim Conn As New SqlConnection(SharedModule.ConStr)

        Dim Cmd As New SqlCommand

        Dim DA As New SqlDataAdapter

        Dim phoneNumberOfCustomer As String = ""

        Try
            Cmd.Connection = Conn
            Cmd.CommandText = "Select isnull(Cust_Phone,1) From Customers where cust_id= @CustID and CompID = @CompID "
            Cmd.Parameters.AddWithValue("@CustID", custId)
            Cmd.Parameters.AddWithValue("@CompId", compId)
            Cmd.Parameters.AddWithValue("@BranchId", branchId)

            Conn.Open()

            ' The Object from ExecuteScalar is assigned to a String through late-bound conversion,
            ' so a non-text column value would arrive here as its text form.
            phoneNumberOfCustomer = Cmd.ExecuteScalar


            Return phoneNumberOfCustomer

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the full Customers row for the ID within the company as a DataTable. The parameters
    ''' are untyped, so AddWithValue infers each SQL type from the runtime value the caller passes.
    ''' On failure a message box is shown and Nothing is returned, so callers must check for Nothing
    ''' before using the table.
    ''' </summary>
    Public Shared Function Get_CustomerInformationsByID(ByVal CustID, ByVal CompId, ByVal BranchId) As DataTable

        Try

            Dim MyConnection As New SqlConnection(SharedModule.ConStr)

            Dim Cmd As New SqlCommand

            Dim Dt As New DataTable

            Dim Da As New SqlDataAdapter

            Cmd.Connection = MyConnection

            Cmd.CommandText = "Select * From Customers where cust_id= @CustID and CompID=@CompID "
            Cmd.Parameters.AddWithValue("@CustID", CustID)
            Cmd.Parameters.AddWithValue("@CompId", CompId)
            Cmd.Parameters.AddWithValue("@BranchId", BranchId)

            Da.SelectCommand = Cmd
            Da.Fill(Dt)

            Return Dt


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds a customer's points history by merging seven UNION ALL branches: card transactions,
    ''' plain sales, mixed-payment sales, redemptions, mixed redemptions and two kinds of returns.
    ''' Every branch yields Trans_Id, a points count, a value, a type label, a date and a user, and
    ''' the outer query sorts the merged rows newest first. On an error a message box appears and
    ''' Nothing is returned.
    ''' </summary>
    Public Shared Function Get_CustomerTransactionInfo(ByVal CustPointCard, ByVal CustNo, ByVal CompID, ByVal BranchID) As DataTable

        Try

            Dim MyConnection As New SqlConnection(SharedModule.ConStr)

            Dim Cmd As New SqlCommand

            Dim Dt As New DataTable

            Dim Da As New SqlDataAdapter

            Cmd.Connection = MyConnection

            ' Both rates are read once from SettingsProgram rows 208 and 139 and default to 1 when
            ' the row or its value is missing. The first branch lists card transactions by card
            ' number only, with no company or branch filter. Its stored PointsValue becomes
            ' PointsCount, and the value is derived as PointsValue / Rate208 * Rate139. Example:
            ' 50 points with Rate208 = 2 and Rate139 = 1 give 25. The plain-sales branch converts
            ' the other way, PointValue * Rate208.
            Cmd.CommandText = "
DECLARE @Rate208 DECIMAL(18,3) = ISNULL((SELECT status FROM SettingsProgram WHERE ID = 208), 1)
DECLARE @Rate139 DECIMAL(18,3) = ISNULL((SELECT status FROM SettingsProgram WHERE ID = 139), 1)
select * from (
SELECT Trans_Id,PointsValue as  PointsCount ,PointsValue / @Rate208 * @Rate139 as PointsValue,  TypeTranstions,TranstionsDate,Users_Id 
                                FROM TransctionPointsCustomer WHERE PointCardNo= @CustPointCard

                                UNION ALL 

                                SELECT Invoice_No AS Trans_Id,PointValue * @Rate208 as  PointsCount , PointValue, 'Sales Invoice' TypeTranstions,Sell_Time AS TranstionsDate,Cashier_No AS Users_Id
                                FROM masterinvoice WHERE payment_Type_No <> 13 and payment_Type_No <> 8  AND Customer_No = @CustNo  and masterinvoice.Company_No =@CompID and masterinvoice.Branch_No = @BranchID
                                
                                UNION ALL 
 
 
SELECT   MixPayment.inv_No AS Trans_Id, 
SUM(MixPayment.Payment_value  / @Rate208 * @Rate139)/ (select top 1  Tax_Per + 1 from slaveinv where  masterinvoice.Invoice_No =slaveinv.Inv_No )  * @Rate208      as  PointsCount,
SUM(MixPayment.Payment_value   / @Rate208 * @Rate139)/ (select  top 1 Tax_Per + 1 from slaveinv where  masterinvoice.Invoice_No =slaveinv.Inv_No )      PointValue,

 'Sales Invoice Mix' TypeTranstions,Sell_Time AS TranstionsDate,Cashier_No AS Users_Id
FROM MixPayment 
INNER JOIN masterinvoice on masterinvoice.Invoice_No =MixPayment.Inv_No and masterinvoice.Company_No = MixPayment.CompID And masterinvoice.Branch_No = MixPayment.BranchID

WHERE MixPayment.payment_Type <> 13 AND  payment_Type_No = 8 and  Customer_No =  @CustNo and MixPayment.CompID = @CompID  and MixPayment.BranchID=@BranchID
group by MixPayment.inv_No,Sell_Time,Cashier_No ,masterinvoice.Invoice_No

                                UNION ALL 

                                SELECT Invoice_No AS Trans_Id,PointValue * @Rate208 as  PointsCount,PointValue, 'Redeem' TypeTranstions,Sell_Time AS TranstionsDate,masterinvoice.Cashier_No AS Users_Id
                                FROM masterinvoice WHERE payment_Type_No = 13 AND  Customer_No = @CustNo and masterinvoice.Company_No =@CompID and masterinvoice.Branch_No = @BranchID
                                
                                UNION ALL 
                        
                                SELECT inv_No AS Trans_Id,sum(MixPayment.Payment_Value )* -1 * @Rate208 as  PointsCount,sum( MixPayment.Payment_Value)* -1 PointValue,'Redeem Mix' TypeTranstions,Sell_Time AS TranstionsDate,
Cashier_No AS Users_Id
                                FROM MixPayment 
                                INNER JOIN masterinvoice on masterinvoice.Invoice_No =MixPayment.Inv_No and masterinvoice.Company_No = MixPayment.CompID And masterinvoice.Branch_No = MixPayment.BranchID
                                WHERE MixPayment.payment_Type = 13 AND  payment_Type_No = 8 and  Customer_No = @CustNo and MixPayment.CompID = @CompID  and MixPayment.BranchID=@BranchID
                                group by inv_No,Sell_Time,Cashier_No

                                UNION ALL 

                                SELECT distinct  ReferanceInvoiceNo AS Trans_Id,MasterReturnsProduct.pointvalue * @Rate208 as  PointsCount, MasterReturnsProduct.pointvalue  as  PointValue, 'Return Invoice' TypeTranstions,
Return_Time AS TranstionsDate,MasterReturnsProduct.Cashier_No AS Users_Id
                                FROM dbo.MasterReturnsProduct 
INNER JOIN masterinvoice ON MasterReturnsProduct.ReferanceInvoiceNo = invoice_no and MasterReturnsProduct.Company_No = masterinvoice.Company_No and MasterReturnsProduct.Branch_No = masterinvoice.Branch_No 
                                WHERE PayType <> 13  AND customerNo = @CustNo   and masterinvoice.Company_No =@CompID and masterinvoice.Branch_No = @BranchID
 
                                UNION ALL 
 
                                SELECT Master_No AS Trans_Id,MasterReturnsProduct.pointvalue * @Rate208 as  PointsCount, MasterReturnsProduct.pointvalue  PointValue, 'Return Invoice Points' TypeTranstions,Return_Time AS TranstionsDate,
MasterReturnsProduct.Cashier_No AS Users_Id
                                FROM dbo.MasterReturnsProduct 
INNER JOIN masterinvoice ON MasterReturnsProduct.ReferanceInvoiceNo = invoice_no and MasterReturnsProduct.Company_No = masterinvoice.Company_No and MasterReturnsProduct.Branch_No = masterinvoice.Branch_No
                                WHERE PayType = 13  AND customerNo = @CustNo  and masterinvoice.Company_No =@CompID and masterinvoice.Branch_No = @BranchID    ) as TT ORDER BY TranstionsDate DESC "
            ' In the mixed-sales branch, the MixPayment amounts not of type 13 are summed per
            ' invoice after the rate conversion and divided by 1 + Tax_Per of one line of that
            ' invoice. Example: payments of 110, both rates 1 and Tax_Per 0.10 give 100. Mixed
            ' redemptions negate their summed type-13 payments. The two return branches join
            ' MasterReturnsProduct to the invoice it references. Column names come from the first
            ' branch, so the merged value column is named PointsValue.
            Cmd.Parameters.AddWithValue("@CustPointCard", CustPointCard)
            Cmd.Parameters.AddWithValue("@CustNo", CustNo)
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)

            ' A single binding of each parameter serves every branch that names it, including the
            ' repeated @CustNo, @CompID and @BranchID. Fill opens and closes the connection.
            Da.SelectCommand = Cmd
            Da.Fill(Dt)

            Return Dt

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the company's customers whose Cust_ID appears as customerID in SlaveTable for the
    ''' same company. There is no Try block, so database errors reach the caller.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformationsByIsHold(ByVal CompID As Integer,
                                                                  ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandText = " Select Cust_ID, Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Address, 
Cust_Phone, Cust_Fax, Cust_Email, Notes, Contact_Person, Contact_SSN, Contact_Mobile, Contact_Email, 
Cust_Max, Cust_Status_No,   Discount, Cust_Pay_Type, NeedStamp, TaxType, PriceType, Client_Identifier_ID,
Register_Date, PointsCard,StartDate,EndDate From Customers 
where cust_id in (select customerID from dbo.SlaveTable where CompID=@CompID ) And  CompID=@CompID "

        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand

        MyDataAdapter.Fill(MyDataSet)

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Finds the company's customers whose Notes field equals the given IMEI text exactly. On an
    ''' exception the message goes to the debug output and Nothing is returned instead of a DataSet.
    ''' </summary>
    Public Shared Function GeGetCustomerInformations_ByIMEI(ByVal IMEI As String, ByVal compID As Integer, ByVal branchID As Integer) As DataSet
        Dim Conn As New SqlConnection(SharedModule.ConStr)
        Dim Cmd As New SqlCommand
        Dim ds As New DataSet, da As New SqlDataAdapter
        Try
            Dim strSQL As String = "Select * 
                                   FROM Customers 
                                   WHERE Notes = @Note and CompID = @CompID"

            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text
            Cmd.CommandText = strSQL
            Cmd.Parameters.AddWithValue("@Note", IMEI)
            Cmd.Parameters.AddWithValue("@CompID", compID)
            Cmd.Parameters.AddWithValue("@BranchID", branchID)
            da.SelectCommand = Cmd
            da.Fill(ds)
            Return ds

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Finds the company's customers with exactly this phone number. If(Phone, "") turns Nothing
    ''' into an empty string, so a missing phone searches for customers stored with an empty phone
    ''' instead of binding a null value. Errors leave a DataSet without tables.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformations_ByPhone(ByVal Phone As String,
                                   ByVal CompID As Integer,
                                   ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "SELECT   * FROM   Customers " _
                  & "WHERE     Cust_Phone  =@Phone and CompID = @CompID "

        MyCommand.Parameters.AddWithValue("@Phone", If(Phone, ""))
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataSet)

        Catch ex As Exception

        End Try

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Runs the same phone lookup as SelectAll_CustomerInformations_ByPhone but returns Nothing
    ''' both when no customer matches and when the query fails. A DataSet is returned only when at
    ''' least one row was found.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformations_ByPhoneBranches(ByVal Phone As String,
                                   ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "SELECT   * FROM   Customers 
WHERE     Cust_Phone  =@Phone and  CompID=@CompID   "
        ' The command timeout is one second. A slow server therefore makes the lookup fail
        ' quickly, and the method returns Nothing instead of blocking the caller.
        MyCommand.CommandTimeout = 1

        Try
            MyCommand.Parameters.AddWithValue("@Phone", If(Phone, ""))
            MyCommand.Parameters.AddWithValue("@CompID", CompID)
            MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataSet)
            ' A table with zero rows is replaced by Nothing, so callers must test the result for
            ' Nothing rather than count its rows.
            If MyDataSet.Tables(0).Rows.Count = 0 Then
                MyDataSet = Nothing
            End If
        Catch ex As Exception
            MyDataSet = Nothing

        End Try

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Returns one customer with region, city, ZIP code and country names resolved. Region and city
    ''' use INNER JOINs, with the region also tied to the customer's company, so a customer lacking
    ''' either match returns no row. ZIP code and country are LEFT JOINs that fall back to empty
    ''' text. A NULL Cust_Pay_Type reads as 1 and a NULL PointsCard as empty text.
    ''' </summary>
    Public Shared Function SelectCustomerInformations_ByID(ByVal CustID As Integer, ByVal CompID As Integer,
                                   ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandText = " SELECT dbo.Customers.Cust_ID, dbo.Customers.Cust_Grp_No, dbo.Customers.Cust_SSN, dbo.Customers.Cust_Name, dbo.Customers.Cust_Phone, dbo.Customers.Cust_Fax,  dbo.Customers.Cust_Address, dbo.Customers.Cust_Email, dbo.Customers.Notes, dbo.Customers.Contact_Person, dbo.Customers.Contact_SSN, dbo.Customers.Contact_Mobile, dbo.Customers.Contact_Email, dbo.Customers.Cust_Max, dbo.Customers.Cust_Status_No, dbo.Customers.Discount, isnull(dbo.Customers.Cust_Pay_Type,1) as Cust_Pay_Type , dbo.Customers.NeedStamp, dbo.Customers.TaxType,  dbo.Customers.PriceType, dbo.Customers.Client_Identifier_ID, dbo.Customers.Register_Date, isnull(PointsCard,'') as PointsCard , dbo.Customers.StartDate, dbo.Customers.EndDate,  dbo.Customers.Phone2, dbo.Customers.CityID, dbo.Customers.RegionID, dbo.Customers.ExpirationCard, dbo.Customers.CVV2, dbo.Customers.country_ID, dbo.Tbl_Region.EnName,ISNULL(dbo.Tbl_ZIPCode.ZIPCODE, '')  as ZIPCODE, dbo.Tbl_Cities.EnName AS CityName,isnull(dbo.Country.Country_Ename,'') as Country_Ename ,Customers.ZIP_ID,BranchIDCallCenter  From dbo.Customers INNER Join  dbo.Tbl_Region ON dbo.Customers.RegionID = dbo.Tbl_Region.ID  and Tbl_Region.CompID = Customers.CompID   LEFT OUTER JOIN  dbo.Tbl_ZIPCode ON dbo.Customers.ZIP_ID = dbo.Tbl_ZIPCode.ID   INNER JOIN dbo.Tbl_Cities ON dbo.Customers.CityID = dbo.Tbl_Cities.ID  LEFT OUTER JOIN dbo.Country ON dbo.Customers.country_ID = dbo.Country.Country_ID  Where Customers.Cust_ID =@CustID and Customers.CompID=@CompID  "
        MyCommand.Parameters.AddWithValue("@CustID", CustID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataSet)

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Debug.Print(MyDataSet.Tables(0).Rows.Count)
        Return MyDataSet

    End Function

    ''' <summary>
    ''' Sets Cust_Phone to 0 (IsYes True) or NULL (IsYes False) on customers named 'offer' and on
    ''' Cust_ID 2. The row count from ExecuteNonQuery is converted to Boolean, so 0 changed rows
    ''' gives False and any other count gives True. On an exception the function falls through and
    ''' returns False.
    ''' </summary>
    Public Shared Function UpdateCustomerOffer(ByVal IsYes As Boolean) As Boolean

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim Command As New SqlCommand
        Dim Sql As String = ""
        Dim Done As Boolean = False
        Try
            Command.Connection = MyConnection
            ' The two conditions are joined by OR, so customer 2 is updated even when its name is
            ' not 'offer'.
            Sql = "UPDATE Customers SET Cust_Phone = @PhoneNo WHERE Cust_Name = @CustName OR Cust_ID = 2"
            If IsYes Then
                ' The 0 written here is the value IsCustomerHasAutoSendingSales tests for with the
                ' text "0".
                Command.Parameters.AddWithValue("@PhoneNo", 0)
            Else
                Command.Parameters.AddWithValue("@PhoneNo", DBNull.Value)
            End If

            Command.Parameters.AddWithValue("@CustName", "offer")

            Command.CommandText = Sql
            MyConnection.Open()
            Done = Command.ExecuteNonQuery()

            Return Done

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            MyConnection.Close()
        End Try
    End Function


    ''' <summary>
    ''' Rewrites customer 2's invoices in one batch. Only invoices in the company and branch, with
    ''' Sell_Date between StartDate and EndDate inclusive and no QR_Code, are affected. First every
    ''' SlaveInv line except IndexRow 1 is deleted. Then the remaining line gets Qty 1 and no
    ''' discount. Finally Paid_Value is recomputed, which is why the statements must stay in this
    ''' order.
    ''' </summary>
    Public Shared Function UpdateMasterAndSlaveCustomerOffer(ByVal StartDate, ByVal EndDate, ByVal CompID, ByVal BranchID) As Boolean

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim Command As New SqlCommand
        Dim Sql As String = ""
        Dim Done As Boolean = False
        Try
            Command.Connection = MyConnection
            ' The recomputed Paid_Value is the sum of Qty * Sell_Price * (1 + Tax_Per) over the
            ' invoice's lines. After the first two statements only one line with Qty 1 remains, so
            ' a Sell_Price of 20 at Tax_Per 0.15 gives 23.
            Sql = " delete FROM SlaveInv where  CompID=@CompID and BranchNo= @BranchID and inv_no in (select Invoice_No from masterinvoice " _
                & " where customer_no = 2 AND Sell_Date BETWEEN @StartDate AND @EndDate AND QR_Code IS NULL and Company_No=@CompID and Branch_No= @BranchID) and IndexRow <>  1 
                    UPDATE  SlaveInv set Qty = 1 , Discount_Per = 0  
where CompID=@CompID and BranchNo= @BranchID and inv_no in (select Invoice_No from masterinvoice " _
                & " where customer_no = 2 AND Sell_Date BETWEEN @StartDate AND @EndDate AND QR_Code IS NULL and Company_No=@CompID and Branch_No= @BranchID ) and IndexRow = 1 
                    UPDATE m
                    SET m.Paid_Value = s.TotalAmount
                    FROM masterinvoice m
                    JOIN (
                        SELECT inv_no, SUM(Qty * Sell_Price  * (1+ Tax_Per)) AS TotalAmount
                        FROM slaveinv where CompID=@CompID and BranchNo= @BranchID 
                        GROUP BY inv_no
                    ) s ON m.Invoice_No = s.inv_no
                    WHERE m.customer_no = 2
                    AND m.Sell_Date BETWEEN @StartDate AND @EndDate AND QR_Code IS NULL and m.Company_No=@CompID and m.Branch_No= @BranchID   "
            Command.Parameters.AddWithValue("@CompID", CompID)
            Command.Parameters.AddWithValue("@BranchID", BranchID)

            ' The dates arrive as untyped Objects. Convert.ToDateTime parses them, and an
            ' unparsable value throws inside the Try, so the function returns False.
            Command.Parameters.AddWithValue("@StartDate", Convert.ToDateTime(StartDate))
            Command.Parameters.AddWithValue("@EndDate", Convert.ToDateTime(EndDate))

            Command.CommandText = Sql
            MyConnection.Open()
            ' Any nonzero row count reported for the batch converts to True; zero converts to
            ' False.
            Done = Command.ExecuteNonQuery()

            Return Done

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            MyConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists the company's gift vouchers, for one customer or, when CustID is -1, for every
    ''' customer. There is no Try block, so errors reach the caller.
    ''' </summary>
    Public Shared Function GetCustomerGift_ByID(ByVal CustID As Integer, ByVal CompID As Integer,
                                  ByVal BranchID As Integer) As DataSet
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        Dim Sql As String
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text
        Sql = "Select Gift_Barcode, Create_Date, Gift_Value, CurrentValue from Gift_Voucher   
where  CompID = @CompID  "
        ' The customer condition and its parameter are added together. With -1 neither is present,
        ' so no value is bound for @CustID.
        If CustID <> -1 Then
            Sql = Sql & " and Customer_No=@CustID"
            MyCommand.Parameters.AddWithValue("@CustID", CustID)
        End If
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyCommand.CommandText = Sql
        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataSet)
        Return MyDataSet
    End Function

    ''' <summary>
    ''' Numbers a customer's Cust_Gift rows 1, 2, 3 and so on in Create_Date order and returns the
    ''' gift value, invoice total and date for each. These are the rows InsertCust_Gift writes. The
    ''' filter uses Cust_No alone, and errors propagate.
    ''' </summary>
    Public Shared Function CustomerGiftTabel_ByID(ByVal CustID As Integer, ByVal CompID As Integer,
                                  ByVal BranchID As Integer) As DataSet
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        Dim Sql As String
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text
        Sql = "Select ROW_NUMBER() OVER (ORDER BY Create_Date)As NO,Cust_giftValue,Cust_TotalInv,Create_Date 
from Cust_Gift  Where Cust_No=@CustID "

        MyCommand.Parameters.AddWithValue("@CustID", CustID)

        MyCommand.CommandText = Sql
        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataSet)
        Return MyDataSet
    End Function

    ''' <summary>
    ''' Returns the CustTree_Settinge rows of the customer in the company and branch. Errors
    ''' propagate to the caller.
    ''' </summary>
    Public Shared Function GetCustomerTreeInformations_ByID(ByVal CustID As Integer, ByVal CompID As Integer,
                                                            ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "Select * from CustTree_Settinge Where Cust_ID=@CustID and  CompID=@CompID
and  BranchID = @BranchID "

        MyCommand.Parameters.AddWithValue("@CustID", CustID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataSet)

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Returns the Customers rows whose Cust_Name equals Name exactly within the company; the query
    ''' reads Customers, not a tree table. Errors propagate.
    ''' </summary>
    Public Shared Function GetCustomerTreeInformations_ByName(ByVal Name As String, ByVal CompID As Integer,
                                                              ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "Select * from Customers Where Cust_Name=@Cust_Name and  CompID=@CompID "

        MyCommand.Parameters.AddWithValue("@Cust_Name", Name)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataSet)

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Compares the given text against both Cust_Phone and Cust_Fax of the company's customers, so
    ''' a number stored in either field finds the customer. Errors are printed to the debug output
    ''' and Nothing is returned.
    ''' </summary>
    Public Shared Function SelectCustomerInformations_ByPhone(ByVal Info As String, ByVal CompID As Integer,
                                                           ByVal BranchID As Integer) As DataSet

        Dim Conn As New SqlConnection(SharedModule.ConStr)
        Dim Cmd As New SqlCommand
        Dim ds As New DataSet, da As New SqlDataAdapter
        Dim strSQL As String = ""
        Dim Condition As String = Info
        Try
            strSQL = "Select * 
                     FROM Customers 
                     WHERE (Cust_Phone = @Condition  OR  Cust_Fax = @Condition)
                     And CompID = @CompID "

            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text
            Cmd.CommandText = strSQL
            Cmd.Parameters.AddWithValue("@Condition", Condition)
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            da.SelectCommand = Cmd
            da.Fill(ds)
            Return ds

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the customers of a group as selected by the stored procedure
    ''' SP_Select_Customer_ByGroupID. Errors propagate to the caller.
    ''' </summary>
    Public Shared Function SelectCustomer_ByGroupID(ByVal CustGrpNo As Integer, ByVal CompId As Integer,
                                                    ByVal BranchID As Integer) As DataSet

        'Setup the database connection
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        'Setup the stored procedure command
        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_Select_Customer_ByGroupID"
        Command.Parameters.AddWithValue("@CustGrpNo", CustGrpNo)
        Command.Parameters.AddWithValue("@CompId", CompId)
        Command.Parameters.AddWithValue("@BranchID", BranchID)

        ' Fills a DataSet with the result.
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter
        MyDataAdapter.SelectCommand = Command
        MyDataAdapter.Fill(MyDataSet)
        Return MyDataSet

    End Function


    Public Shared Function SelectLastSrl_Customer(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer

        'Setup the database connection
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        'Setup the stored procedure command
        Dim Command As New SqlCommand
        Dim CustID As Integer
        Command.Connection = MyConnection
        Command.CommandType = CommandType.StoredProcedure
        Command.CommandText = "SP_GetLastSrl_Customer"
        ' The local CustID is still 0 here. It only gives the parameter an integer type before its
        ' direction is switched to Output on the next line.
        Command.Parameters.AddWithValue("@CustID", CustID)
        Command.Parameters("@CustID").Direction = ParameterDirection.Output
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            MyConnection.Open()
            ' ExecuteScalar is used only to run the procedure; its own result is ignored, and the
            ' answer is read from the output parameter afterwards.
            Command.ExecuteScalar()
            CustID = CInt(Command.Parameters("@CustID").Value)
            SelectLastSrl_Customer = CustID
        Catch ex As Exception
            Throw
        Finally
            MyConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the TaxType of one customer in the company. A stored NULL maps to 1. For an unknown
    ''' ID, ExecuteScalar returns Nothing, IsDBNull(Nothing) is False and CInt(Nothing) is 0, so the
    ''' method returns 0. Errors propagate after the Finally block closes the connection, and the
    ''' query runs twice when a value exists.
    ''' </summary>
    Public Shared Function CheckIfTaxFreeTheCustomer(ByVal UserID As Integer, ByVal CompID As Integer,
                              ByVal BranchID As Integer) As Integer
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        MyCommand.CommandText = "Select     TaxType FROM Customers WHERE  
(Cust_ID = @Cust_ID)and  CompID=@CompID  "
        'Create the parameter and pass the search value
        MyCommand.Parameters.AddWithValue("@Cust_ID", UserID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try

            MyConnection.Open()
            If IsDBNull(MyCommand.ExecuteScalar) Then
                Return 1
            Else
                Return CInt(MyCommand.ExecuteScalar)
            End If
        Finally
            MyConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns TaxType, Cust_Pay_Type and Cust_Grp_No of one customer, with NULL TaxType and
    ''' Cust_Pay_Type replaced by 1. An unknown ID gives an empty table, and errors propagate.
    ''' </summary>
    Public Shared Function CheckIfTaxFreeOrEBTTheCustomer(ByVal UserID As Integer, ByVal CompID As Integer,
                              ByVal BranchID As Integer) As DataTable
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter
        MyCommand.Connection = MyConnection
        MyCommand.CommandText = "Select isnull(TaxType,1) As TaxType ,isnull(Cust_Pay_Type,1) As Cust_Pay_Type , Cust_Grp_No FROM Customers
WHERE     (Cust_ID = @Cust_ID)  and  CompID=@CompID "

        'Create the parameter and pass the search value
        MyCommand.Parameters.AddWithValue("@Cust_ID", UserID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            ' The connection is opened explicitly, so Fill leaves it open and the Finally block
            ' must close it.
            MyConnection.Open()
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)
        Finally
            MyConnection.Close()
        End Try
        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns every customer of the company except Cust_ID 1 as a DataTable. Errors propagate.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformationByID(ByVal CompID As Integer,
                                  ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand

        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandText = " Select     Cust_ID, Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Phone, Cust_Fax, Cust_Address, Cust_Email, Notes, Contact_Person, Contact_SSN, Contact_Mobile,   Contact_Email, Cust_Max, Cust_Status_No, Discount, Cust_Pay_Type, NeedStamp, TaxType, PriceType, Client_Identifier_ID  , Register_Date , PointsCard , StartDate , EndDate    FROM         Customers WHERE     (Cust_ID <> 1) and  CompID=@CompID"

        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataTable)

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns the row with this Cust_ID from every company. The explicit column list repeats
    ''' fields already returned by *, so each listed column appears twice in the result. Errors give
    ''' a DataSet without tables.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformationByID2(ByVal Cust_ID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        Try

            MyCommand.Connection = MyConnection

            MyCommand.CommandText = " Select   *,  Cust_ID, Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Phone, Cust_Fax, Cust_Address, Cust_Email, Notes, Contact_Person, Contact_SSN, Contact_Mobile,   Contact_Email, Cust_Max, Cust_Status_No, Discount, Cust_Pay_Type, NeedStamp, TaxType, PriceType, Client_Identifier_ID  , Register_Date , PointsCard , StartDate , EndDate    FROM         Customers WHERE     (Cust_ID=@Cust_ID )  "

            MyCommand.Parameters.AddWithValue("@Cust_ID", Cust_ID)

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataSet)

        Catch ex As Exception

        End Try

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Returns the company's customers with a narrower column set that ends at PriceType, leaving
    ''' out dates and the points card. Errors propagate.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformation(ByVal CompID As Integer,
                                  ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand

        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandText = " Select     Cust_ID, Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Phone, Cust_Fax, Cust_Address, Cust_Email, Notes, Contact_Person, Contact_SSN, Contact_Mobile,   Contact_Email, Cust_Max, Cust_Status_No, Discount, Cust_Pay_Type, NeedStamp, TaxType, PriceType   FROM         Customers  where  CompID=@CompID "

        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataTable)

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns the Customers_Tree rows of the company and branch whose Node_ID contains the given
    ''' number anywhere. The number is concatenated into the LIKE pattern, so Node_ID 12 matches 12,
    ''' 112 and 1203 alike. Errors propagate.
    ''' </summary>
    Public Shared Function SelectCustomer_TreeByNode(ByVal Node_ID As Integer, ByVal CompID As Integer,
                                                     ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "Select *  from Customers_Tree where Node_ID Like '%" & Node_ID & "%' and  CompID=@CompID and  BranchID = @BranchID "

        MyCommand.Parameters.AddWithValue("@Node_ID", Node_ID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataTable)

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns the distinct Node_ID values matching the same substring pattern as
    ''' SelectCustomer_TreeByNode. For example, 12 yields 12, 112 and 1203, each once.
    ''' </summary>
    Public Shared Function SelectCustomer_TreeLevel(ByVal Node_ID As Integer, ByVal CompID As Integer,
                                                    ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "Select DISTINCT Node_ID from Customers_Tree where Node_ID LIKE '%" & Node_ID & "%' and  CompID=@CompID and  BranchID = @BranchID "

        MyCommand.Parameters.AddWithValue("@Node_ID", Node_ID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataTable)

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Inserts a Cust_Gift row, which CustomerGiftTabel_ByID later lists. The result is Nothing and
    ''' errors are swallowed.
    ''' </summary>
    Public Shared Function InsertCust_Gift(ByVal Cust_No As Integer, ByVal Cust_giftValue As Decimal,
                                   ByVal Cust_TotalInv As Decimal, ByVal Create_Date As Date, ByVal CompID As Integer,
                                   ByVal BranchID As Integer)

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)


        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.Text
        Command.CommandText = "insert into  Cust_Gift(Cust_No,Cust_giftValue,Cust_TotalInv,Create_Date,CompID ,BranchID )values(@Cust_No,@Cust_giftValue,@Cust_TotalInv,@Create_Date,@CompID,@BranchID)"

        Command.Parameters.AddWithValue("@Cust_No", Cust_No)
        Command.Parameters.AddWithValue("@Cust_giftValue", Cust_giftValue)
        Command.Parameters.AddWithValue("@Cust_TotalInv", Cust_TotalInv)
        Command.Parameters.AddWithValue("@Create_Date", Create_Date)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            MyConnection.Open()


            Command.ExecuteNonQuery()

        Catch ex As Exception

        Finally
        End Try
    End Function

    ''' <summary>
    ''' Writes the level values, the upper level and the two status fields onto every
    ''' CustTree_Settinge row of the customer, matched by Cust_ID alone. Errors are swallowed and
    ''' the result is Nothing.
    ''' </summary>
    Public Shared Function UpdateCustomerTree_Setting(ByVal Cust_ID As Integer, ByVal Up_Tolevel As Integer,
        ByVal Level1 As Double, ByVal Level2 As Double, ByVal Level3 As Double, ByVal Level4 As Double,
        ByVal Level5 As Double, ByVal All_level As Double, ByVal G_St As Integer, ByVal P_St As Integer)

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim Command As New SqlCommand
        Command.Connection = MyConnection
        Command.CommandType = CommandType.Text
        Command.CommandText = "update    CustTree_Settinge set  Up_Tolevel=@Up_Tolevel, Level1=@Level1, Level2=@Level2, Level3=@Level3, Level4=@Level4, Level5=@Level5, All_level=@All_level, G_St=@G_St, P_St=@P_St where Cust_ID=@Cust_ID"

        Command.Parameters.AddWithValue("@Cust_ID", Cust_ID)
        Command.Parameters.AddWithValue("@Up_Tolevel", Up_Tolevel)
        Command.Parameters.AddWithValue("@Level1", Level1)
        Command.Parameters.AddWithValue("@Level2", Level2)
        Command.Parameters.AddWithValue("@Level3", Level3)
        Command.Parameters.AddWithValue("@Level4", Level4)
        Command.Parameters.AddWithValue("@Level5", Level5)
        Command.Parameters.AddWithValue("@All_level", All_level)
        Command.Parameters.AddWithValue("@G_St", G_St)
        Command.Parameters.AddWithValue("@P_St", P_St)

        Try
            MyConnection.Open()

            Command.ExecuteNonQuery()

        Catch ex As Exception

        Finally
        End Try
    End Function

    ''' <summary>
    ''' Reads the CustTree_Settinge rows back by Cust_ID alone. Errors give an empty table.
    ''' </summary>
    Public Shared Function GetAll_CustomerTreeSetting(ByVal Cust_ID) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand

        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "SELECT   *  FROM    CustTree_Settinge  where Cust_ID =@Cust_ID  "

        MyCommand.Parameters.AddWithValue("@Cust_ID", Cust_ID)

        Try
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)
        Catch ex As Exception

        End Try
        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns the rows selected by SP_SelectAll_CustomerInformations_HaveCar for the company and
    ''' branch. Errors propagate.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformations_HaveCar(ByVal CompID As Integer,
                                  ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand

        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.StoredProcedure
        MyCommand.CommandText = "SP_SelectAll_CustomerInformations_HaveCar"

        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataTable)

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Finds the company's customers by points card number, with city, region, country and ZIP
    ''' names resolved. City and region are INNER JOINs matched on the customer's company, so a
    ''' customer lacking either loses the row. Country and ZIP are LEFT JOINs. Errors give an empty
    ''' table.
    ''' </summary>
    Public Shared Function SelectCustByCard(ByVal Card, ByVal CompID, ByVal BranchID) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand

        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = " Select dbo.Customers.Cust_ID, dbo.Customers.Cust_Grp_No, dbo.Customers.Cust_SSN, dbo.Customers.Cust_Name, dbo.Customers.Cust_Phone, dbo.Customers.Cust_Fax, dbo.Customers.Cust_Address,  dbo.Customers.Cust_Email, dbo.Customers.Notes, dbo.Customers.Contact_Person, dbo.Customers.Contact_SSN, dbo.Customers.Contact_Mobile, dbo.Customers.Contact_Email,   dbo.Customers.Cust_Max, dbo.Customers.Cust_Status_No, dbo.Customers.Discount, dbo.Customers.Cust_Pay_Type, dbo.Customers.NeedStamp, dbo.Customers.TaxType,  dbo.Customers.PriceType, dbo.Customers.Client_Identifier_ID, dbo.Customers.Register_Date, dbo.Customers.PointsCard, dbo.Customers.StartDate, dbo.Customers.EndDate,   dbo.Customers.Phone2, dbo.Customers.ExpirationCard, dbo.Customers.CVV2, dbo.Country.Country_Ename, dbo.Tbl_Cities.EnName as CityName, ISNULL(dbo.Tbl_ZIPCode.ZIPCODE, '')  AS ZIPCODE, dbo.Customers.BranchID,   dbo.Tbl_Region.EnName AS RegionEName   From dbo.Customers 
                       INNER Join  dbo.Tbl_Cities ON dbo.Customers.CityID = dbo.Tbl_Cities.ID 
and Tbl_Cities.CompID=Customers.CompID   
                       INNER Join dbo.Tbl_Region On dbo.Customers.RegionID = dbo.Tbl_Region.ID 
and Tbl_Region.CompID=Customers.CompID   
                       LEFT OUTER Join dbo.Country ON dbo.Customers.country_ID = dbo.Country.Country_ID 
and Country.CompID=Customers.CompID   
                       LEFT OUTER Join dbo.Tbl_ZIPCode ON dbo.Customers.ZIP_ID = dbo.Tbl_ZIPCode.ID  
                        where PointsCard =@Card and Customers.CompID = @CompID "
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        MyCommand.Parameters.AddWithValue("@Card", Card)
        Try
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)
        Catch ex As Exception

        End Try
        Return MyDataTable
    End Function

    ''' <summary>
    ''' Returns the regions of one city in the company. Errors give an empty table.
    ''' </summary>
    Public Shared Function SelectRegion(ByVal CityID As Integer, ByVal CompID As Integer,
                                        ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "SELECT   *  FROM    Tbl_Region  where CityID =@CityID  and  CompID = @CompID "

        MyCommand.Parameters.AddWithValue("@CityID", CityID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)

        Try
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)
        Catch ex As Exception

        End Try
        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns every city row of the company. Errors give an empty table.
    ''' </summary>
    Public Shared Function SelectCity(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "SELECT   *  FROM    Tbl_Cities where  CompID = @CompID "
        Try
            MyCommand.Parameters.AddWithValue("@CompID", CompID)
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)
        Catch ex As Exception

        End Try
        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns the DeliveryValue of one region for the company and branch. An unknown region gives
    ''' an empty table rather than a zero value.
    ''' </summary>
    Public Shared Function SelectDValue(ByVal RegionID As Integer, ByVal CompID As Integer,
                                 ByVal BranchID As Integer) As DataTable
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "SELECT  DeliveryValue  FROM    Tbl_Region WHERE ID =@ID and  CompID = @CompID and  BranchID = @BranchID  "

        MyCommand.Parameters.AddWithValue("@ID", RegionID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)

        Catch ex As Exception

        End Try

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Returns a customer's PointsCard text, looked up by Cust_ID regardless of company. There are
    ''' four outcomes: the card text; "0" when the column is NULL; Nothing for an unknown customer,
    ''' because ExecuteScalar returns Nothing and IsDBNull(Nothing) is False; and "-1" on any
    ''' exception. The query runs twice when a value exists.
    ''' </summary>
    Public Shared Function SelectPointsCardNumber(ByVal UserID) As String
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        MyCommand.CommandText = "SELECT  PointsCard FROM Customers WHERE  (Cust_ID = @Cust_ID)"
        MyCommand.Parameters.AddWithValue("@Cust_ID", UserID)
        Try
            MyConnection.Open()
            If IsDBNull(MyCommand.ExecuteScalar) Then
                Return 0
            Else
                Return MyCommand.ExecuteScalar
            End If
        Catch
            Return -1
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Counts the company's customers holding the given card number and returns the count as text,
    ''' for example "0" for an unused card or "2" when two customers share it. COUNT always returns
    ''' one non-null row. Errors return "-1".
    ''' </summary>
    Public Shared Function SelectCountPointsCardNumber(ByVal PointsCard, ByVal CompID,
                                                       ByVal BranchID) As String
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        MyCommand.CommandText = "SELECT     COUNT(0) AS CountCard FROM Customers WHERE   
(PointsCard = @PointsCard) and  CompID = @CompID   "
        MyCommand.Parameters.AddWithValue("@PointsCard", PointsCard)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            MyConnection.Open()
            If IsDBNull(MyCommand.ExecuteScalar) Then
                Return 0
            Else
                Return MyCommand.ExecuteScalar
            End If
        Catch
            Return -1
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Stores a new card number on the customer matched by Cust_ID alone. Returns True whenever no
    ''' exception occurs, even if no customer has that ID.
    ''' </summary>
    Public Shared Function UpdateCustomerPointsCard(ByVal ID As Integer, ByVal PointsCard As String) As Boolean
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "UPDATE    Customers SET PointsCard = @PointsCard WHERE (Cust_ID = @Cust_ID)"
        MyCommand.Parameters.AddWithValue("@Cust_ID", ID)
        MyCommand.Parameters.AddWithValue("@PointsCard", PointsCard)
        Try
            MyConnection.Open()
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Creates a PointCard row for the number with a TotalOfPoint of 0; GetTotalPoints later reads
    ''' that balance. Returns False on any failure.
    ''' </summary>
    Public Shared Function AddNewPointCard(ByVal PointsCard As String) As Boolean
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "  INSERT INTO PointCard  (PointCardNo, TotalOfPoint) VALUES (@PointCardNo,0)"
        MyCommand.Parameters.AddWithValue("@PointCardNo", PointsCard)
        Try
            MyConnection.Open()
            MyCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Records one points transaction for a card and returns True only when the insert has run. The
    ''' new Trans_Id is computed inside the same INSERT…SELECT as MAX(Trans_Id) + 1. An empty table
    ''' starts at 1, and a highest ID of 41 gives 42. The transaction time is the client's
    ''' DateTime.Now, not the server clock.
    ''' </summary>
    Public Shared Function RigesterTranscionsPointsForCustomer(ByVal PointsCard, ByVal CountPoints, ByVal TransctionType,
                                                               ByVal InvId,
                                                               ByVal UserId, ByVal CompId, ByVal BranchId, ByVal PointId) As Boolean

        Dim Conn As New SqlConnection(SharedModule.ConStr)

        Dim Cmd As New SqlCommand

        Dim FlagSave As Boolean = False

        Try
            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text
            ' UPDLOCK with HOLDLOCK keeps the range read by MAX locked until the insert finishes.
            ' Concurrent calls therefore wait for each other instead of computing the same next
            ' ID.
            Cmd.CommandText = "INSERT INTO TransctionPointsCustomer(Trans_Id, PointCardNo,PointsValue,TypeTranstions,TranstionsDate,Invoice_No,Users_Id,Comp_ID,Branch_No,Point_Id) SELECT ISNULL(MAX(Trans_Id),0) + 1,@PointCardNo,@CountPoints,@TypeTranstions,@TranstionsDate,@Invoice_No,@Users_Id,@Comp_ID,@Branch_No,@Point_Id FROM TransctionPointsCustomer WITH (UPDLOCK, HOLDLOCK)"
            Cmd.Parameters.AddWithValue("@PointCardNo", PointsCard)
            Cmd.Parameters.AddWithValue("@CountPoints", CountPoints)
            Cmd.Parameters.AddWithValue("@TypeTranstions", TransctionType)
            Cmd.Parameters.AddWithValue("@TranstionsDate", DateTime.Now)
            Cmd.Parameters.AddWithValue("@Invoice_No", InvId)
            Cmd.Parameters.AddWithValue("@Users_Id", UserId)
            Cmd.Parameters.AddWithValue("@Comp_ID", CompId)
            Cmd.Parameters.AddWithValue("@Branch_No", BranchId)
            Cmd.Parameters.AddWithValue("@Point_Id", PointId)


            Conn.Open()

            Cmd.ExecuteNonQuery()
            FlagSave = True

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            Conn.Close()
        End Try

        Return FlagSave

    End Function

    ''' <summary>
    ''' Returns the TotalOfPoint balance of a card, or 0 when the card has no PointCard row. If the
    ''' stored value is NULL, CDec throws, the message is printed and the initial 0 is returned.
    ''' </summary>
    Public Shared Function GetTotalPoints(ByVal PointsCard As String) As Decimal
        Dim TotalOfPoints As Decimal = 0.0
        Dim Conn As New SqlConnection(SharedModule.ConStr)
        Dim Cmd As New SqlCommand
        Dim dt As New DataTable, da As New SqlDataAdapter
        Try
            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text
            Cmd.CommandText = "SELECT TotalOfPoint FROM PointCard WHERE PointCardNo =@PointCardNo"
            Cmd.Parameters.AddWithValue("@PointCardNo", PointsCard)
            da.SelectCommand = Cmd
            da.Fill(dt)

            ' Only the first returned row is read. If several PointCard rows share the number, the
            ' balance of whichever row comes first is used.
            If dt.Rows.Count > 0 Then TotalOfPoints = CDec(dt.Rows(0)(0))


        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return TotalOfPoints
    End Function

    ''' <summary>
    ''' Returns True when the customer's Cust_Phone equals '0', the value UpdateCustomerOffer writes
    ''' when called with IsYes True. The customer is matched by Cust_id only. ExecuteScalar returns
    ''' Nothing when no row matches, which leaves Done False, while a matching row returns a value
    ''' that is not Nothing. Errors also give False.
    ''' </summary>
    Public Shared Function IsCustomerHasAutoSendingSales(ByVal Cust_Id As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean

        Dim Conn As New SqlConnection(SharedModule.ConStr)
        Dim Cmd As New SqlCommand
        Dim Done As Boolean = False
        Dim Sql As String = ""
        Try
            Cmd.Connection = Conn
            Sql = "SELECT Cust_Phone FROM Customers WHERE Cust_id= @Cust_Id AND Cust_Phone = @ExpectedPhone  "
            Cmd.CommandText = Sql
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd.Parameters.AddWithValue("@Cust_Id", Cust_Id)
            Cmd.Parameters.AddWithValue("@ExpectedPhone", "0")
            Conn.Open()
            Dim result = Cmd.ExecuteScalar
            If result IsNot Nothing Then
                Done = True
            End If


        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            Conn.Close()
        End Try
        Return Done
    End Function

    ''' <summary>
    ''' Returns the company's customer groups ordered by Cust_Group_ID. Errors propagate.
    ''' </summary>
    Public Shared Function SelectAll_MainCusumers(ByVal CompID As Integer,
                                 ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "SELECT * FROM CustomersGroups where  CompID=@CompID     ORDER BY Cust_Group_ID "
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataSet)
        Return MyDataSet

    End Function

    ''' <summary>
    ''' Returns every country row of the company. Errors give an empty table.
    ''' </summary>
    Public Shared Function SelectCountry(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "SELECT   *  FROM    Country where    CompID=@CompID "
        Try
            MyCommand.Parameters.AddWithValue("@CompID", CompID)
            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)
        Catch ex As Exception

        End Try
        Return MyDataTable

    End Function

    Public Shared Function GetCustomerInformations_ByPartName(ByVal Name As String, ByVal CompID As Integer,
                                                              ByVal BranchID As Integer) As DataSet

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataSet As New DataSet
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "Select * from Customers where Cust_Name Like '%' + @Cust_Name + '%' and  CompID = @CompID   "

        MyCommand.Parameters.AddWithValue("@Cust_Name", If(Name, ""))
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataSet)

        Return MyDataSet

    End Function

    ''' <summary>
    ''' Writes the expiry, the CVV2 and the card number onto the one customer whose Cust_ID the
    ''' TOP(1) subquery returns. CVV2 and PointsCard pass through SharedModule.Encrypt first, while
    ''' the expiry is stored as given. Returns True when the update ran without an exception.
    ''' </summary>
    Public Shared Function ModifyCashCardInfo(ByVal PointsCard As String, Optional ByVal ExpirationCard As String = "", Optional ByVal CVV2 As String = "") As Boolean

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand

        Dim Done As Boolean = False

        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "update Customers  set ExpirationCard=@ExpirationCard,CVV2=@CVV2,PointsCard=@PointsCard  where Cust_ID=(select top(1)Cust_ID from Customers )"

        MyCommand.Parameters.AddWithValue("@ExpirationCard", ExpirationCard)
        MyCommand.Parameters.AddWithValue("@CVV2", SharedModule.Encrypt(CVV2))
        MyCommand.Parameters.AddWithValue("@PointsCard", SharedModule.Encrypt(PointsCard))
        Try

            If MyConnection.State = ConnectionState.Closed Then
                MyConnection.Open()
            End If

            MyCommand.ExecuteNonQuery()
            Done = True


        Catch ex As Exception
        End Try

        Return Done

    End Function

    ''' <summary>
    ''' Moves the customer's EndDate forward one calendar year with DATEADD; a NULL EndDate stays
    ''' NULL. Returns True unless an exception occurs, even when no customer matched.
    ''' </summary>
    Public Shared Function AddCardOneYear(ByVal ID As Integer) As Boolean

        Dim Done As Boolean = False

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "Update   Customers Set EndDate=dateadd(year, 1, EndDate)  where Cust_ID=@Sub_ID"
        MyCommand.Parameters.AddWithValue("@Sub_ID", ID)

        Try

            MyConnection.Open()

            MyCommand.ExecuteNonQuery()
            Done = True

        Catch ex As Exception


            Done = False

        Finally

        End Try

        Return Done

    End Function

    ''' <summary>
    ''' Upserts a customer into the Customers table addressed as [IpAdress].[DbName].[dbo], using
    ''' the SharedModule.ConnectionString(True) connection. If a row with the same phone, company
    ''' and branch exists there, it is updated; otherwise a new row is inserted. Returns 0 on
    ''' success and -1 on any error.
    ''' </summary>
    Public Shared Function AddNewCustomer_LinkedServer(ByVal CustID As Integer, ByVal CustGrpNo As Integer, ByVal CustSSN As String,
                                   ByVal CustName As String, ByVal CustPhone As String, ByVal CustFax As String,
                                   ByVal CustAddress As String, ByVal CustEmail As String, ByVal Notes As String,
                                   ByVal ContactPerson As String, ByVal ContactSSN As String,
                                   ByVal ContactMobile As String, ByVal ContactEmail As String,
                                   ByVal CustMax As Double, ByVal CustStatusNo As Integer, ByVal Discount As Double,
                                   ByVal CustPayType As Integer, ByVal NeedStamp As Boolean, ByVal TaxType As Integer,
                                   ByVal PriceType As Integer, ByVal ClientID As Integer _
                                    , ByVal RegisterDate As DateTime, ByVal PointsCard As String, ByVal StartDate As DateTime _
                                     , ByVal EndDate As DateTime, ByVal CustPhone2 As String, ByVal CityID As Integer _
                                   , ByVal RegionID As Integer, ByVal BranchID As Integer, ByVal ExpirationCard As String, ByVal CVV2 As String,
                                   ByVal country As Integer, ByVal ZIP_ID As Integer _
                                   , ByVal ApiVendorId As Integer, ByVal BranchIDCallCenter As Integer, ByVal IpAdress As String, ByVal DbName As String,
                                   ByVal CompID As Integer) As Integer

        Dim MyConnection As New SqlConnection(SharedModule.ConnectionString(True))

        Dim MyCommand As New SqlCommand

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        ' Each name is wrapped in brackets with every ] inside it doubled, which is the T-SQL
        ' escape for bracketed identifiers, so a]b becomes [a]]b]. The INSERT lists no columns, so
        ' its 36 values must follow the target table's column order exactly. Adding or reordering
        ' columns there breaks it.
        MyCommand.CommandText = " If  exists  ( select 1  from [" & Replace(IpAdress, "]", "]]") & "].[" & Replace(DbName, "]", "]]") & "].[dbo].[Customers] where Cust_Phone = @CustPhone  and CompID=@CompID and BranchID=@BranchID ) " _
            & " begin update  [" & Replace(IpAdress, "]", "]]") & "].[" & Replace(DbName, "]", "]]") & "].[dbo].[Customers]   Set Cust_Name = @CustName, Cust_Address = @CustAddress, Cust_Phone = @CustPhone, Cust_Fax = @CustFax,    Cust_Email = @CustEmail, Cust_Grp_No = @CustGrpNo, Cust_SSN = @CustSSN, Notes = @Notes,   Contact_Person = @ContactPerson, Contact_SSN = @ContactSSN, Contact_Email = @ContactEmail,    Cust_Max = @CustMax, Cust_Status_No = @CustStatusNo, Discount = @Discount, Cust_Pay_Type = @CustPayType,    NeedStamp = @NeedStamp, TaxType = @TaxType ,PriceType=@PriceType,Client_Identifier_ID=@ClientID,Register_Date=@RegisterDate , PointsCard = @PointsCard     ,StartDate=@StartDate ,EndDate=@EndDate ,  Phone2 = @CustPhone2 , CityID = @CityID , RegionID = @RegionID  ,BranchID = @BranchID,    ExpirationCard=@ExpirationCard ,CVV2=@CVV2,country_ID=@country,ZIP_ID=@ZIP_ID,BranchIDCallCenter=@BranchIDCallCenter,CompID=@CompID    where Cust_Phone = @CustPhone and CompID=@CompID and BranchID=@BranchID end  else begin   Insert Into [" & Replace(IpAdress, "]", "]]") & "].[" & Replace(DbName, "]", "]]") & "].[dbo].[Customers]  Values(@CustID, @CustGrpNo, @CustSSN, @CustName, @CustPhone, @CustFax, @CustAddress,@CustEmail,     @Notes, @ContactPerson, @ContactSSN, @ContactMobile, @ContactEmail, @CustMax,@CustStatusNo,     @Discount, @CustPayType, @NeedStamp, @TaxType, @PriceType,@ClientID,@RegisterDate ,    @PointsCard,@StartDate,@EndDate,@CustPhone2 ,@CityID ,       @RegionID ,@BranchID,@ExpirationCard ,@CVV2,@country,@ZIP_ID,@ApiVendorId,@BranchIDCallCenter,@CompID)  end "

        MyCommand.Parameters.AddWithValue("@CustID", CustID)
        MyCommand.Parameters.AddWithValue("@CustGrpNo", CustGrpNo)
        MyCommand.Parameters.AddWithValue("@CustSSN", CustSSN)
        MyCommand.Parameters.AddWithValue("@CustName", CustName)
        MyCommand.Parameters.AddWithValue("@CustPhone", CustPhone)
        MyCommand.Parameters.AddWithValue("@CustFax", CustFax)
        MyCommand.Parameters.AddWithValue("@CustAddress", CustAddress)
        MyCommand.Parameters.AddWithValue("@CustEmail", CustEmail)
        MyCommand.Parameters.AddWithValue("@Notes", Notes)
        MyCommand.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        MyCommand.Parameters.AddWithValue("@ContactSSN", ContactSSN)
        MyCommand.Parameters.AddWithValue("@ContactMobile", ContactMobile)
        MyCommand.Parameters.AddWithValue("@ContactEmail", ContactEmail)
        MyCommand.Parameters.AddWithValue("@CustMax", CustMax)
        MyCommand.Parameters.AddWithValue("@CustStatusNo", CustStatusNo)
        MyCommand.Parameters.AddWithValue("@Discount", Discount)
        MyCommand.Parameters.AddWithValue("@CustPayType", CustPayType)
        MyCommand.Parameters.AddWithValue("@NeedStamp", NeedStamp)
        MyCommand.Parameters.AddWithValue("@TaxType", TaxType)
        MyCommand.Parameters.AddWithValue("@PriceType", PriceType)
        MyCommand.Parameters.AddWithValue("@ClientID", ClientID)
        MyCommand.Parameters.AddWithValue("@RegisterDate", RegisterDate)
        MyCommand.Parameters.AddWithValue("@PointsCard", PointsCard)
        MyCommand.Parameters.AddWithValue("@StartDate", StartDate)
        MyCommand.Parameters.AddWithValue("@EndDate", EndDate)
        MyCommand.Parameters.AddWithValue("@CustPhone2", CustPhone2)
        MyCommand.Parameters.AddWithValue("@CityID", CityID)
        MyCommand.Parameters.AddWithValue("@RegionID", RegionID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        MyCommand.Parameters.AddWithValue("@ExpirationCard", ExpirationCard)
        MyCommand.Parameters.AddWithValue("@CVV2", CVV2)
        MyCommand.Parameters.AddWithValue("@country", country)
        MyCommand.Parameters.AddWithValue("@ZIP_ID", ZIP_ID)
        MyCommand.Parameters.AddWithValue("@ApiVendorId", ApiVendorId)
        MyCommand.Parameters.AddWithValue("@BranchIDCallCenter", BranchIDCallCenter)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)

        Dim flagDone As Integer = 0

        Try

            MyConnection.Open()

            MyCommand.ExecuteNonQuery()

        Catch ex As Exception


            flagDone = -1

        Finally
            If MyConnection.State = ConnectionState.Open Then
                MyConnection.Close()
            End If
        End Try

        Return flagDone

    End Function

    ''' <summary>
    ''' Returns the customer's ID together with Card_EndDate, the day count DATEDIFF(day, EndDate,
    ''' today). The count is positive once EndDate has passed and negative before it: 10 when
    ''' EndDate was ten days ago and -5 when it is five days ahead. A NULL EndDate gives NULL, and
    ''' errors give an empty table.
    ''' </summary>
    Public Shared Function Check_Cust_Card(ByVal Cust_ID, ByVal CompID, ByVal BranchID) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "select Cust_ID,datediff(day,EndDate,CAST( GETDATE() AS Date)) as Card_EndDate  from  Customers  
where Cust_ID =@Cust_ID and  CompID = @CompID    "

        MyCommand.Parameters.AddWithValue("@Cust_ID", Cust_ID)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            MyDataAdapter.SelectCommand = MyCommand
            MyDataAdapter.Fill(MyDataTable)

        Catch ex As Exception

        End Try

        Return MyDataTable

    End Function

    ''' <summary>
    ''' Sets BranchIDCallCenter on the customer matched by Cust_ID alone. Done starts True and
    ''' becomes False only when an exception occurs, after a message box has shown the error.
    ''' </summary>
    Public Shared Function UpdateCustomerBranchIDCallCenter(ByVal CustID As Integer, ByVal BrID As Integer, ByVal CompID As Integer) As Boolean

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)


        Dim MyCommand As New SqlCommand

        Dim Done As Boolean = True

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = "Update   Customers Set BranchIDCallCenter=@BranchIDCallCenter where Cust_ID=@CustID  "

        MyCommand.Parameters.AddWithValue("@CustID", CustID)
        MyCommand.Parameters.AddWithValue("@BranchIDCallCenter", BrID)

        Try

            MyConnection.Open()

            MyCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message)
            Done = False

        Finally

        End Try

        Return Done
    End Function

    ''' <summary>
    ''' Sets IsLocalOrder to 1 on every SlaveDTable row with this table number in the company.
    ''' Returns True unless an exception occurs, which also shows a message box.
    ''' </summary>
    Public Shared Function UpdateLocalOrder(ByVal TableNo As Integer, ByVal BranchID As Integer, ByVal CompID As Integer) As Boolean
        Dim MyConnection As New SqlConnection(SharedModule.ConStr)
        Dim MyCommand As New SqlCommand
        Dim Done As Boolean = True
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.Text
        MyCommand.CommandText = "Update   SlaveDTable Set IsLocalOrder=1 where Table_No=@TableNo  
and  CompID=@CompID  "
        MyCommand.Parameters.AddWithValue("@TableNo", TableNo)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            MyConnection.Open()
            MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Done = False
        Finally
        End Try
        Return Done
    End Function

    ''' <summary>
    ''' Copies a customer identified by phone into the other database. One batch checks for the
    ''' phone in the company and branch, updates that customer's BranchIDCallCenter and selects the
    ''' row. If nothing matches, no result set comes back and the method returns 0 without going
    ''' further. Otherwise the first row is passed to AddNewCustomer_LinkedServer, and its 0 or -1
    ''' is returned.
    ''' </summary>
    Public Shared Function AddNewCustomer_ToBranchFromCenter(ByVal CustPhone As String, ByVal BranchIDCallCenter As Integer, ByVal IpAdress As String, ByVal DbName As String, ByVal BranchID As Integer, ByVal CompID As Integer) As Integer

        Dim MyConnection As New SqlConnection(SharedModule.ConnectionString(True))

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        ' The UPDATE produces no result set, so the adapter fills the table from the trailing
        ' SELECT alone.
        MyCommand.CommandText = " If  exists  ( select 1  from Customers where Cust_Phone=@CustPhone and CompID=@CompID and BranchID=@BranchID)  begin Update Customers set BranchIDCallCenter=@BranchIDCallCenter
                           where Cust_ID=(select Cust_ID from Customers 
                           where Cust_Phone=@CustPhone and CompID=@CompID )   select *  from Customers where Cust_Phone = @CustPhone 
and CompID=@CompID end "
        MyCommand.Parameters.AddWithValue("@CustPhone", CustPhone)
        MyCommand.Parameters.AddWithValue("@BranchIDCallCenter", BranchIDCallCenter)
        MyCommand.Parameters.AddWithValue("@CompID", CompID)
        MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Dim flagDone As Integer

        Try
            MyDataAdapter.SelectCommand = MyCommand
            ' A failed query is swallowed and leaves the table empty, so it is reported as 0, the
            ' same as a missing customer.
            MyDataAdapter.Fill(MyDataTable)

        Catch ex As Exception

        End Try
        flagDone = 0
        If MyDataTable.Rows.Count > 0 Then
            ' Each column is cast to the type the called method expects. CInt, CDbl and CDate
            ' throw on DBNull, and this call is outside any Try, so such an error reaches the
            ' caller. The row's BranchIDCallCenter fills both the BranchID and BranchIDCallCenter
            ' arguments, and ApiVendor_id fills the vendor argument.
            flagDone = AddNewCustomer_LinkedServer(CInt(MyDataTable.Rows(0)("Cust_ID")), CInt(MyDataTable.Rows(0)("Cust_Grp_No")),
MyDataTable.Rows(0)("Cust_SSN"), MyDataTable.Rows(0)("Cust_Name"), MyDataTable.Rows(0)("Cust_Phone"), MyDataTable.Rows(0)("Cust_Fax"),
MyDataTable.Rows(0)("Cust_Address"), MyDataTable.Rows(0)("Cust_Email"), MyDataTable.Rows(0)("Notes"), MyDataTable.Rows(0)("Contact_Person"),
MyDataTable.Rows(0)("Contact_SSN"), MyDataTable.Rows(0)("Contact_Mobile"), MyDataTable.Rows(0)("Contact_Email"), CDbl(MyDataTable.Rows(0)("Cust_Max")),
CInt(MyDataTable.Rows(0)("Cust_Status_No")), CDbl(MyDataTable.Rows(0)("Discount")), CInt(MyDataTable.Rows(0)("Cust_Pay_Type")), MyDataTable.Rows(0)("NeedStamp"),
CInt(MyDataTable.Rows(0)("TaxType")), CInt(MyDataTable.Rows(0)("PriceType")), CInt(MyDataTable.Rows(0)("Client_Identifier_ID")), CDate(MyDataTable.Rows(0)("Register_Date")),
MyDataTable.Rows(0)("PointsCard"), CDate(MyDataTable.Rows(0)("StartDate")), CDate(MyDataTable.Rows(0)("EndDate")), MyDataTable.Rows(0)("Phone2"), CInt(MyDataTable.Rows(0)("CityID")),
CInt(MyDataTable.Rows(0)("RegionID")), CInt(MyDataTable.Rows(0)("BranchIDCallCenter")), MyDataTable.Rows(0)("ExpirationCard"), MyDataTable.Rows(0)("CVV2"),
CInt(MyDataTable.Rows(0)("country_ID")), CInt(MyDataTable.Rows(0)("ZIP_ID")), CInt(MyDataTable.Rows(0)("ApiVendor_id")), CInt(MyDataTable.Rows(0)("BranchIDCallCenter")), IpAdress, DbName, CompID)
            Return flagDone
        Else
            Return flagDone

        End If

    End Function

    ''' <summary>
    ''' Returns the customer's row joined with its group row, plus CustGroupDiscount, where a NULL
    ''' group discount reads as 0. The INNER JOIN drops a customer whose Cust_Grp_No matches no
    ''' group, which gives an empty table. Matching is by Cust_ID alone, and errors propagate.
    ''' </summary>
    Public Shared Function SelectCustomerGroupDetails(ByVal CustID As Integer) As DataTable

        Dim MyConnection As New SqlConnection(SharedModule.ConStr)

        Dim MyCommand As New SqlCommand
        Dim MyDataTable As New DataTable
        Dim MyDataAdapter As New SqlDataAdapter

        MyCommand.Connection = MyConnection

        MyCommand.CommandType = CommandType.Text

        MyCommand.CommandText = " select * , isnull(Cust_Group_Discount,0)as CustGroupDiscount   from Customers inner join CustomersGroups   On Customers.Cust_Grp_No= CustomersGroups.Cust_Group_ID   where Customers.Cust_ID=@CustID "

        MyCommand.Parameters.AddWithValue("@CustID", CustID)

        MyDataAdapter.SelectCommand = MyCommand
        MyDataAdapter.Fill(MyDataTable)

        Return MyDataTable


    End Function

End Class
