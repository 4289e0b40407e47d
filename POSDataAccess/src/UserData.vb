Imports System.Data.SqlClient
Imports POSBuissnes


''' <summary>
''' UserData is a set of Shared data-access methods for user accounts and their UserPremissions
''' rows. Every method creates its own SqlConnection from ConStr, runs its command and lets the
''' connection go, so calls share no state inside this class. Most queries are scoped by CompID and
''' BranchID. Several treat a BranchID of -1 as "any branch of the company". On failure, methods
''' differ: some rethrow, some return Nothing, False, 0 or an empty DataSet, so each caller must
''' check the result the way its method reports failure.
''' </summary>
Public Class UserData




#Region "Update_InterFaceLanguageandRep"
    ''' <summary>
    ''' Runs SP_Languages in its "UpdateUserLang" mode for the given ID. Any exception is swallowed
    ''' by the empty Catch. The function declares no return type and has no Return, so the caller
    ''' always receives Nothing, whether or not the update ran.
    ''' </summary>
    Public Shared Function Update_InterFaceLanguageandRep(ByVal ID As Integer)
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim rowsAffected As Integer
        cmd.Connection = sqlConnection1
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Languages"
        ' @Type picks which operation SP_Languages performs; GetAll_Language uses the same
        ' procedure with "GetInterfaceLanguage", so both values must stay in step with the
        ' procedure.
        cmd.Parameters.AddWithValue("@Type", "UpdateUserLang")
        cmd.Parameters.AddWithValue("@ID", ID)
        Try
            ' Open sits inside the Try, so a failure to connect is swallowed like a failure of the
            ' procedure itself.
            sqlConnection1.Open()
            rowsAffected = cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            ' The state check lets the Finally run without error when Open threw: the connection
            ' is then still Closed and Close is skipped.
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
    End Function
#End Region

#Region "GetAll_Language"
    ''' <summary>
    ''' Fetches the interface-language list from SP_Languages in its "GetInterfaceLanguage" mode and
    ''' returns it as a DataTable. On any exception the empty Catch lets the function fall through,
    ''' so the caller gets Nothing rather than an empty table and must test for Nothing before
    ''' reading rows.
    ''' </summary>
    Public Shared Function GetAll_Language() As DataTable
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataTable
            Dim reader As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter()
            cmd.Connection = sqlConnection1
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_Languages"
            cmd.Parameters.AddWithValue("@Type", "GetInterfaceLanguage")
            reader.SelectCommand = cmd
            ' The adapter's Fill opens the closed connection, runs the command and closes it
            ' again, which is why this method never calls Open or Close itself.
            reader.Fill(returnValue)
            Return returnValue
        Catch ex As Exception
        End Try
    End Function
#End Region

#Region "Add User"
    ''' <summary>
    ''' Inserts one Users row built from the arguments and returns whatever the "ReturnValue"
    ''' parameter holds after execution. Users_ID is supplied by the caller, not generated by the
    ''' insert; SelectLastSrl_User reads the current highest ID for a company and branch. Exceptions
    ''' are rethrown after the connection is closed.
    ''' </summary>
    Public Shared Function AddUser(ByVal Users_ID As Integer, ByVal UserLoginName As String, ByVal UserPassword As String, ByVal UserFullName As String, ByVal UserGroupNo As Integer, ByVal UserStatus As Integer, ByVal UserPhoneNumber As String, ByVal UserAddress As String, ByVal UserEmailAddress As String, ByVal UserBirthdate As Date, ByVal UserHiredDate As Date, ByVal UserLanguageID As Integer, ByVal UserImagePath As String, ByVal UserID As Integer, ByVal EndShift As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim UserActionReturnID As Integer
        ' The connection is declared outside the Try so that the Finally can still see it and
        ' close it.
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = sqlConnection1
            ' The column list and the VALUES list pair up by position: sixteen columns and sixteen
            ' parameters. Adding a column means inserting it at the same position in both lists
            ' and adding a parameter with the matching name below.
            cmd.CommandText = "INSERT INTO Users  " &
                             " (Users_ID,User_Login_Name, User_Full_Name, User_Pw, User_Group_No, User_Status, Language_ID, Phone_No, Email_Address, Address, User_Birthdate,  " &
                             " Hired_Date, img_Path,EndShift,CompID ,BranchID ) " &
                             " VALUES    " &
                             " (@Users_ID,@User_Login_Name,@User_Full_Name,@User_Pw,@User_Group_No,@User_Status,@Language_ID,@Phone_No,@Email_Address,@Address,@User_Birthdate,@Hired_Date,@img_Path,@EndShift,@CompID,@BranchID)"

            cmd.Parameters.AddWithValue("@Users_ID", Users_ID)
            ' In VB, comparing a String with = Nothing is true both for Nothing and for "". So an
            ' empty phone text is stored as NULL, not as an empty string. The email, address and
            ' image path checks that follow apply the same rule.
            If UserPhoneNumber = Nothing Then
                cmd.Parameters.AddWithValue("@Phone_No", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@Phone_No", UserPhoneNumber)
            End If
            If UserEmailAddress = Nothing Then
                cmd.Parameters.AddWithValue("@Email_Address", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@Email_Address", UserEmailAddress)
            End If
            If UserAddress = Nothing Then
                cmd.Parameters.AddWithValue("@Address", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@Address", UserAddress)
            End If
            If UserImagePath = Nothing Then
                cmd.Parameters.AddWithValue("@Img_path", DBNull.Value)
            Else
                cmd.Parameters.AddWithValue("@Img_path", UserImagePath)
            End If
            cmd.Parameters.AddWithValue("@User_Login_Name", UserLoginName)
            ' UserBirthdate is already a Date, so Convert.ToDateTime returns it unchanged;
            ' AddWithValue then sends it as a datetime parameter. The hired date below is handled
            ' the same way.
            cmd.Parameters.AddWithValue("@User_Birthdate", Convert.ToDateTime(UserBirthdate))
            cmd.Parameters.AddWithValue("@User_Group_No", UserGroupNo)
            cmd.Parameters.AddWithValue("@User_Status", UserStatus)
            cmd.Parameters.AddWithValue("@User_Full_Name", UserFullName)
            cmd.Parameters.AddWithValue("@User_Pw", UserPassword)
            cmd.Parameters.AddWithValue("@Language_ID", UserLanguageID)
            cmd.Parameters.AddWithValue("@User_ID", UserID)
            cmd.Parameters.AddWithValue("@EndShift", EndShift)
            cmd.Parameters.AddWithValue("@Hired_Date", Convert.ToDateTime(UserHiredDate))
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            ' A parameter with Direction ReturnValue is filled by the server after the command
            ' runs. The 0 given to AddWithValue only fixes its type as int; the starting value is
            ' not sent.
            cmd.Parameters.AddWithValue("ReturnValue", UserActionReturnID)
            cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
            ' Parameters are all in place before Open, so the connection is held only while
            ' ExecuteNonQuery runs.
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()
            ' Output and return parameters are populated only after ExecuteNonQuery has finished,
            ' so this read must follow execution.
            UserActionReturnID = cmd.Parameters("ReturnValue").Value
            ' This close and the one in Finally do not collide: by the time Finally runs the state
            ' is Closed and its Close is skipped.
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
            Return UserActionReturnID
        Catch ex As Exception
            ' Throw without an argument rethrows the same exception. The Finally still closes the
            ' connection as the exception leaves the method.
            Throw
        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try

    End Function
#End Region

#Region "Update User"
    ''' <summary>
    ''' Overwrites every editable column of one Users row, found by Users_ID, CompID and BranchID;
    ''' the company and branch of the row are not changed. If no row matches, the UPDATE touches
    ''' nothing and no error is raised. Exceptions are rethrown. The function has no return type, so
    ''' a successful call returns Nothing.
    ''' </summary>
    Public Shared Function UpdateUser(ByVal UserLoginName As String, ByVal UserPassword As String, ByVal UserFullName As String, ByVal UserGroupNo As Integer, ByVal UserStatus As Integer, ByVal UserPhoneNumber As String, ByVal UserAddress As String, ByVal UserEmailAddress As String, ByVal UserBirthdate As Date, ByVal UserHiredDate As Date, ByVal UserLanguageID As Integer, ByVal UserImagePath As String, ByVal UserID As Integer, ByVal EndShift As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        ' The command is fully built outside the Try; only Open and ExecuteNonQuery can reach the
        ' Catch and Finally.
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim rowsAffected As Integer
        cmd.Connection = sqlConnection1
        ' The parameter names in this SQL (@UserLoginName, @UserPw, @UserGroupNo and so on) differ
        ' from those in AddUser's INSERT. Each method's AddWithValue calls must follow its own SQL
        ' text, or the server reports an undeclared variable.
        cmd.CommandText = "Update Users  " &
                          "Set  " &
                          "User_Login_Name = @UserLoginName, " &
                          "User_Pw = @UserPw, " &
                          "User_Full_Name = @UserFullName, " &
                          "User_Group_No = @UserGroupNo, " &
                          "User_Status = @UserStatus,  " &
                          "Language_ID= @Language_ID, " &
                          "Phone_No=@Phone_No, " &
                          "Email_Address=@Email_Address, " &
                          "Address=@Address, " &
                          "User_Birthdate=@User_Birthdate, " &
                          "Hired_Date=@Hired_Date, " &
                          "img_Path=@img_Path , EndShift = @EndShift" &
                          " Where Users_ID = @UserID and CompID=@CompID and BranchID=@BranchID "

        ' Same mapping as in AddUser: Nothing or "" for phone, email, address or image path
        ' becomes NULL in the row.
        If UserPhoneNumber = Nothing Then
            cmd.Parameters.AddWithValue("@Phone_No", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Phone_No", UserPhoneNumber)
        End If
        If UserEmailAddress = Nothing Then
            cmd.Parameters.AddWithValue("@Email_Address", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Email_Address", UserEmailAddress)
        End If
        If UserAddress = Nothing Then
            cmd.Parameters.AddWithValue("@Address", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Address", UserAddress)
        End If
        If UserImagePath = Nothing Then
            cmd.Parameters.AddWithValue("@img_Path", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@img_Path", UserImagePath)
        End If
        cmd.Parameters.AddWithValue("@UserLoginName", UserLoginName)
        cmd.Parameters.AddWithValue("@User_Birthdate", Convert.ToDateTime(UserBirthdate))
        cmd.Parameters.AddWithValue("@UserGroupNo", UserGroupNo)
        cmd.Parameters.AddWithValue("@UserStatus", UserStatus)
        cmd.Parameters.AddWithValue("@UserFullName", UserFullName)
        cmd.Parameters.AddWithValue("@UserPw", UserPassword)
        cmd.Parameters.AddWithValue("@Language_ID", UserLanguageID)
        ' @UserID here is the Users_ID key of the row being changed.
        cmd.Parameters.AddWithValue("@UserID", UserID)
        cmd.Parameters.AddWithValue("@EndShift", EndShift)
        cmd.Parameters.AddWithValue("@Hired_Date", Convert.ToDateTime(UserHiredDate))
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' The Try only wraps the database round trip; the Catch rethrows, so its only effect is to
        ' route control through the Finally that closes the connection.
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try

    End Function
#End Region

#Region "Delete User"
    ''' <summary>
    ''' Deletes a user by calling SP_Delete_User with the user, company and branch, and returns the
    ''' integer return status the procedure sets. Only a completed call returns a value. An
    ''' exception leaves the method after the Finally has disposed the command and the connection.
    ''' </summary>
    Public Shared Function DeleteUser(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim ErrorState As Integer = 0
        ' Both objects are disposed in the Finally, so they must not be used after this method
        ' returns.
        Dim databaseConnection As New SqlConnection(ConStr)
        Dim sqlCommand As New SqlCommand

        Try
            ' The connection opens before the command is configured. Everything from here on sits
            ' inside the Try, so the Finally also runs when parameter setup fails.
            databaseConnection.Open()
            sqlCommand.Connection = databaseConnection
            sqlCommand.CommandText = "SP_Delete_User"
            sqlCommand.CommandType = CommandType.StoredProcedure
            ' @Users_ID is declared with an explicit Int type and receives its value below, while
            ' company and branch use AddWithValue. Both routes send an int to the procedure.
            sqlCommand.Parameters.Add("@Users_ID", SqlDbType.Int)
            sqlCommand.Parameters.AddWithValue("@CompID", CompID)
            sqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            sqlCommand.Parameters("@Users_ID").Value = UserID
            ' A parameter with Direction ReturnValue receives the procedure's RETURN status. Only
            ' its direction matters, not its name.
            sqlCommand.Parameters.Add("@return_value", SqlDbType.Int)
            sqlCommand.Parameters("@return_value").Direction = ParameterDirection.ReturnValue
            ' BeginExecuteNonQuery starts the call and EndExecuteNonQuery blocks until it ends, so
            ' this line waits just like ExecuteNonQuery. The return-value parameter is readable
            ' only after EndExecuteNonQuery returns.
            sqlCommand.EndExecuteNonQuery(sqlCommand.BeginExecuteNonQuery)
            ' Convert.ToInt32 turns the boxed return status into the Integer result. A procedure
            ' RETURN value is always an integer.
            ErrorState = Convert.ToInt32(sqlCommand.Parameters("@return_value").Value)

        Catch e As SqlClient.SqlException
            Throw ((e))
        Finally
            sqlCommand.Dispose()
            ' The comparison with 0 tests against ConnectionState.Closed, whose value is 0, so
            ' Close runs for any state other than Closed.
            If (databaseConnection.State <> 0) Then databaseConnection.Close()
            databaseConnection.Dispose()
        End Try
        Return ErrorState
    End Function
#End Region

#Region " Move GM branch "
    ''' <summary>
    ''' Runs dbo.MoveGM_Branch_UpdateOnly_Safe with the company, GMUserID and target branch. Returns
    ''' True when the procedure completes and False on any exception, so the caller learns success
    ''' or failure without the error detail.
    ''' </summary>
    Public Shared Function MoveGMBranch_UpdateOnly(ByVal CompID As Integer, ByVal GMUserID As Integer, ByVal ToBranch As Integer) As Boolean
        ' This connection is built with ConStr(True) rather than plain ConStr.
        Dim sqlConnection1 As New SqlConnection(ConStr(True)) ' استخدام الاتصال بقاعدة البيانات
        Dim cmd As New SqlCommand("dbo.MoveGM_Branch_UpdateOnly_Safe", sqlConnection1)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@GMUserID", GMUserID)
        cmd.Parameters.AddWithValue("@ToBranch", ToBranch)
        Try
            sqlConnection1.Open() ' فتح الاتصال بقاعدة البيانات
            cmd.ExecuteNonQuery() ' تنفيذ النص البرمجي
            ' Returning from inside the Try still runs the Finally, so the connection is closed
            ' before True reaches the caller.
            Return True ' إرجاع True إذا تمت العملية بنجاح
        Catch ex As Exception
            Return False ' إرجاع False إذا حدث خطأ
        Finally
            ' With a False return from the Catch, the Finally still runs and closes a connection
            ' that Open managed to open.
            If sqlConnection1.State = ConnectionState.Open Then sqlConnection1.Close()
        End Try
    End Function
#End Region
#Region " Select all  casher informations"
    ''' <summary>
    ''' Lists the User_Group_No 2 users of one company and branch with their profile columns,
    ''' including User_Pw. Inactive users are not filtered out. On any exception the empty Catch
    ''' makes the result Nothing.
    ''' </summary>
    Public Shared Function SelectAll_CasherInformations(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()
            cmd.Connection = sqlConnection1
            cmd.CommandText = "Select Users_ID, User_Login_Name, User_Pw, User_Full_Name, User_Group_No, User_Status, Email_Address, Phone_No, Email_Address, Address, User_Birthdate, Hired_Date, img_Path,EndShift  From Users where User_Group_No=2 and   CompID=@CompID and BranchID=@BranchID"
            ' The SelectCommand is attached before its parameters are added. This works because
            ' the adapter holds the same command object, and parameters only need to exist when
            ' Fill runs.
            reader.SelectCommand = cmd
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchNo)
            reader.Fill(returnValue)

            ' Fill returns a DataSet with one table even when no user matches, so an empty result
            ' is a table with zero rows, not Nothing.
            Return returnValue
        Catch ex As Exception
        End Try
    End Function
#End Region

#Region "Select UserInformations ByBranchNo"

    ''' <summary>
    ''' Returns active users (User_Status = 1) of a company who are tied to this computer. A user
    ''' qualifies if their branch has a Points_Informations row whose ComputerName equals
    ''' GetComputerName, or if their User_Group_No is 6. Because both joins are inner joins, even a
    ''' group-6 user's branch needs a branchs row and at least one Points_Informations row. Nothing
    ''' on error.
    ''' </summary>
    Public Shared Function SelectAll_UserInformations(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet


        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()
            cmd.Connection = sqlConnection1
            ' DISTINCT is needed because each user row is joined to every Points_Informations row
            ' of its branch. For example, a group-6 user in a branch with three points yields
            ' three joined rows, and DISTINCT folds them into one.
            cmd.CommandText = " Select DISTINCT Users_ID, User_Login_Name, User_Pw, User_Full_Name, User_Group_No, User_Status, Email_Address, Phone_No, Email_Address," &
                              vbCrLf & "  Address, User_Birthdate, Hired_Date, img_Path,EndShift  " &
                              vbCrLf & "From Users" &
                              vbCrLf & "INNER JOIN branchs ON branchs.BranchNo = Users.BranchID" &
                              vbCrLf & "INNER JOIN Points_Informations ON  branchs.BranchNo = Points_Informations.BranchID  " &
                              vbCrLf & " where Users.CompID=@CompID and (ComputerName = @ComputerName or User_Group_No=6 ) and (Users.BranchID=@BranchID or @BranchID=-1)and Users.User_Status =1 "

            reader.SelectCommand = cmd
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchNo)
            ' GetComputerName supplies the name compared with Points_Informations.ComputerName;
            ' only group-6 users bypass that match.
            cmd.Parameters.AddWithValue("@ComputerName", GetComputerName)
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Returns a flat list of users for a company-wide tree. The columns are aliased to UserID,
    ''' UserName, BranchID, CompID and UserGroupId and sorted by group, then by name. BranchID -1
    ''' covers all branches; inactive users are included. There is no Try: exceptions reach the
    ''' caller, and the Using blocks dispose the adapter, command and connection on every path.
    ''' </summary>
    Public Shared Function SelectAll_UserInformations_ForTree_Company(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim dtReturnValue As New DataSet()

        Using cn As New SqlConnection(ConStr)
            Using cm As New SqlCommand()
                cm.Connection = cn
                cm.CommandType = CommandType.Text
                ' A multi-line string literal keeps the SQL readable. The unqualified BranchID in
                ' the WHERE resolves to U.BranchID because Users is the only table in the query.
                cm.CommandText = "SELECT
                        U.Users_ID     AS UserID,
                        U.User_Full_Name   AS UserName,
                        U.BranchID    AS BranchID,
                        U.CompID      AS CompID,
                        U.User_Group_No  AS UserGroupId
                    FROM dbo.Users U
                    WHERE U.CompID = @CompID
                    and (BranchID=@BranchID or @BranchID=-1  )ORDER BY U.User_Group_No, U.User_Full_Name;"

                ' Parameters are typed explicitly as Int here, instead of AddWithValue inferring
                ' the type from the value.
                cm.Parameters.Add("@CompID", SqlDbType.Int).Value = CompID
                cm.Parameters.Add("@BranchID", SqlDbType.Int).Value = BranchID

                ' The adapter opens and closes cn itself inside Fill; the outer Using only
                ' guarantees disposal.
                Using da As New SqlDataAdapter(cm)
                    da.Fill(dtReturnValue)
                End Using
            End Using
        End Using

        Return dtReturnValue
    End Function
    ''' <summary>
    ''' Branch-level variant for the tree. Returns the current user plus every User_Group_No 2 and 5
    ''' user of one company and branch, all limited to User_Status = 1. For example, if
    ''' CurrentUserID 9 is in group 1, user 9 appears alongside the group-2 and group-5 users. If
    ''' user 9 is inactive or stored under another branch, user 9 is left out. BranchID has no -1
    ''' shortcut here.
    ''' </summary>
    Public Shared Function SelectAll_UserInformations_ForTree_Branch(ByVal BranchID As Integer, ByVal CompID As Integer, ByVal CurrentUserID As Integer) As DataSet
        Dim dtReturnValue As New DataSet()

        Using cn As New SqlConnection(ConStr)
            Using cm As New SqlCommand()
                cm.Connection = cn
                cm.CommandType = CommandType.Text
                ' The OR sits in parentheses so that the company, branch and status conditions
                ' apply to the current user as well as to groups 2 and 5.
                cm.CommandText = "SELECT
                        U.Users_ID        AS UserID,
                        U.User_Full_Name  AS UserName,
                        U.BranchID        AS BranchID,
                        U.CompID          AS CompID,
                        U.User_Group_No   AS UserGroupId
                    FROM dbo.Users U
                    WHERE U.CompID = @CompID
                      AND U.BranchID = @BranchID
                      AND (
                            U.Users_ID = @CurrentUserID
                            OR U.User_Group_No IN (2,5)
                          ) and U.User_Status =1
                    ORDER BY U.User_Group_No, U.User_Full_Name;"

                cm.Parameters.Add("@CompID", SqlDbType.Int).Value = CompID
                cm.Parameters.Add("@BranchID", SqlDbType.Int).Value = BranchID
                cm.Parameters.Add("@CurrentUserID", SqlDbType.Int).Value = CurrentUserID

                Using da As New SqlDataAdapter(cm)
                    da.Fill(dtReturnValue)
                End Using
            End Using
        End Using

        Return dtReturnValue
    End Function

    ''' <summary>
    ''' Selects users of a company and branch whose Phone_No holds one of the single-letter codes
    ''' 'd', 'w' or 'D', with their full profile columns. Status is not filtered. Nothing on error.
    ''' </summary>
    Public Shared Function SelectAll_Drivers(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet


        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()
            cmd.Connection = sqlConnection1
            ' Whether 'd' and 'D' are distinct or the same depends on the collation of the
            ' Phone_No column in SQL Server.
            cmd.CommandText = "Select Users_ID, User_Login_Name, User_Pw, User_Full_Name, User_Group_No, User_Status, Email_Address, Phone_No, Email_Address, Address, User_Birthdate, Hired_Date, img_Path,EndShift " _
                             & " From Users WHERE (Phone_No = 'd' or Phone_No = 'w' or Phone_No = 'D') and CompID=@CompID and BranchID=@BranchID "
            reader.SelectCommand = cmd
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchNo)
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Same shape as SelectAll_Drivers, but keeps only rows whose Phone_No is 'w'. Whether 'W' also
    ''' matches depends on the column's collation. Nothing on error.
    ''' </summary>
    Public Shared Function GetAll_Waiters(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet


        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()
            cmd.Connection = sqlConnection1
            cmd.CommandText = "Select Users_ID, User_Login_Name, User_Pw, User_Full_Name, User_Group_No, User_Status, Email_Address, Phone_No, Email_Address, Address, User_Birthdate, Hired_Date, img_Path,EndShift " _
                             & " From Users WHERE Phone_No = 'w' and CompID=@CompID and BranchID=@BranchID"
            reader.SelectCommand = cmd
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchNo)
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Returns the stored User_Pw of one user in a company and branch. When no row matches, Rows(0)
    ''' throws and the empty Catch swallows it, so the result is Nothing. A NULL password also ends
    ''' in Nothing, because DBNull cannot be converted to String.
    ''' </summary>
    Public Shared Function SelectcasherInformations_ByID(ByVal UserID As Integer, ByVal BranchNo As Integer, ByVal CompID As Integer) As String
        Dim Sql As String
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()
            cmd.Connection = sqlConnection1
            cmd.CommandText = "Select User_Pw from Users Where Users_ID = @UserID and  CompID=@CompID and BranchID=@BranchID"
            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchNo)
            reader.SelectCommand = cmd
            reader.Fill(returnValue)
            ' Only the first row is read. Users_ID, CompID and BranchID together pick one user.
            Sql = returnValue.Tables(0).Rows(0)("User_Pw")
            Return Sql
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns one user's profile plus the two caption colour columns from that user's
    ''' UserPremissions row. The inner join drops a user that has no permission row. On error the
    ''' result is Nothing.
    ''' </summary>
    Public Shared Function SelectUserInformations_ByID(ByVal UserID As Integer, ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet


        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()
            Dim SQL As String = ""
            cmd.Connection = sqlConnection1
            ' The base query filters on the user ID only; the company and branch condition is
            ' appended below under a condition, so this text must keep ending inside the WHERE
            ' clause.
            SQL = " SELECT " &
                "  Users.Users_ID, Users.User_Login_Name, Users.User_Full_Name, Users.User_Pw, Users.User_Group_No, Users.User_Status, Users.Language_ID," &
                  " Users.Phone_No, Users.Email_Address, Users.Address, Users.User_Birthdate, Users.Hired_Date, Users.img_Path, Users.EndShift, " &
                  " UserPremissions.CaptenBackgroundHoldColor, UserPremissions.CaptenNameHoldColor" &
                  " FROM   Users" &
                  " INNER JOIN " &
                  " UserPremissions ON Users.Users_ID = UserPremissions.User_ID  and Users.CompID = UserPremissions.CompID and Users.BranchID = UserPremissions.BranchID " _
                               & " WHERE(dbo.Users.Users_ID =@UserID)  "

            ' The company and branch filter is added only when neither argument is -1. For
            ' example, (5, 2, 1) returns user 5 in company 1, branch 2. With (5, -1, 1) the filter
            ' is dropped, and the rows of user 5 in every company and branch come back. The
            ' non-short-circuit And is harmless here because both sides are plain integer tests.
            If BranchNo <> -1 And CompID <> -1 Then
                SQL = SQL + " And Users.CompID =@CompID And Users.BranchID=@BranchID  "
                cmd.Parameters.AddWithValue("@CompID", CompID)
                cmd.Parameters.AddWithValue("@BranchID", BranchNo)
            End If
            ' @UserID is added in every case, because the base query always references it.
            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.CommandText = SQL
            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Returns at most one Users row (ID, login name, full name) for a user in a company, whatever
    ''' the branch. There is no Try, so database errors reach the caller. CompID is a Short, so
    ''' company IDs above 32767 cannot be passed.
    ''' </summary>
    Public Shared Function SelectUserInformations_ByID_IgnoreBranch(ByVal UserID As Integer, ByVal CompID As Short) As DataSet
        Dim sqlConnection1 As New SqlConnection(ConStr(True)) ' اتصال سريع
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter

        cmd.Connection = sqlConnection1
        ' TOP 1 limits the result to a single row even when the user has rows in several branches
        ' of the company.
        cmd.CommandText = "SELECT TOP 1 Users_ID, User_Login_Name, User_Full_Name
                           FROM Users
                           WHERE Users_ID=@UserID AND CompID=@CompID
                           ORDER BY Users_ID
                           "
        cmd.Parameters.AddWithValue("@UserID", UserID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds

    End Function
    ''' <summary>
    ''' Returns the highest Users_ID in a company and branch, read through an output parameter. When
    ''' the branch has no users, MAX yields NULL and converting DBNull to Integer throws. The empty
    ''' Catch swallows that, and the function falls through to its default value. For example, IDs
    ''' 1, 2 and 7 give 7; no users gives 0.
    ''' </summary>
    Public Shared Function SelectLastSrl_User(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer

        Dim LastUserID As Integer
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = sqlConnection1
        ' The SELECT assigns into @UserID instead of producing a result set. ExecuteScalar's own
        ' return value is therefore ignored, and the answer is read from the parameter.
        cmd.CommandText = "Select @UserID = Max(Users_ID) From Users where  CompID = @CompID and BranchID = @BranchID "
        ' The starting value only lets AddWithValue fix the parameter as int. Direction is
        ' switched to Output below, before execution.
        cmd.Parameters.AddWithValue("@UserID", LastUserID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters("@UserID").Direction = ParameterDirection.Output
        Try
            sqlConnection1.Open()
            cmd.ExecuteScalar()
            ' The parameter is read only after execution. A NULL from MAX makes this assignment
            ' throw, which leads to the 0 result.
            LastUserID = cmd.Parameters("@UserID").Value
            Return LastUserID
        Catch ex As Exception
        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Gives UserID a UserPremissions row copied from another user of the same group in the same
    ''' company and branch, and returns the number of rows inserted. For example, new user 12 in
    ''' group 2, with user 4 also in group 2 holding a permission row, gives 1, and user 12 receives
    ''' user 4's flags and passwords. If no other group-2 user has a permission row, the result is
    ''' 0.
    ''' </summary>
    Public Shared Function InsertPermisionsUser(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim DoneOrNot As Integer

        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = sqlConnection1
        ' The INSERT has no column list, so the SELECT list must match the physical column order
        ' of UserPremissions exactly. @UserID, @CompID and @BranchID replace the copied row's
        ' user, company and branch. TOP 1 without ORDER BY takes whichever matching row the server
        ' returns first.
        cmd.CommandText = " INSERT INTO UserPremissions" &
                              " SELECT TOP 1 @UserID, [StaffMeals_Password], [Sample_Password], [ReturnProduct_Password], [DeleteItemOfGrid_Password], [OpenCash_Password], [Wasted_Password], [MaxDiscoun_Per], [AllowOpenCash], [AllowStaffOperation], [AllowSampleOperation], [AllowReturnProductOperation], [AllowWastedOperation], [AllowDiscounOperation], [PrintInvoice], [AllowPrintInvoice], [AllowPremissionsEdit], [AllowPremissionDelete], [AllowPremissionAdd], [ReceiptVouchaers], [AllowReceiptVouchaers], [PWAddNewItem], [AllowAddNewItem], [PrintProforma], [AllowPrintProforma], [ChangePrice], [AllowChangePrice], [AllowEDitPriceCustomer], [AllowChangeSalePrice], [PasswordChangeSalePrice], [ChangeTotal], [PrintGiftVoucher], [OnlyReturnProcess], [AddIssues], [AddPurchases], [AddReceipts], [AddReturnPurchases], [AddTransfer], [PrintBarcode], [ExitFromSalesScreen], [GetBackup], [PasswordDeleteItems], [OperSalesReport], [ChangePermitions], [AllowManufacturingQty], [Gifts], [Gifts_Valus], [ReceivablesSales], [ShowStoreSale], [ShowProducts], [CaptenBackgroundHoldColor], [CaptenNameHoldColor], [PWDBtnSplit], [PwdChangeQty], [NoRePrintInvoices], @CompID, @BranchID, [AllowTaxFree]" &
                              " FROM Users INNER JOIN UserPremissions ON UserPremissions.[User_ID] = Users.[Users_ID] AND Users.BranchID = UserPremissions.BranchID AND Users.CompID = UserPremissions.CompID" &
                              " WHERE User_Group_No = (SELECT TOP 1 User_Group_No FROM Users WHERE Users_ID = @UserID AND CompID = @CompID AND BranchID = @BranchID) AND Users.Users_ID <> @UserID AND Users.BranchID = @BranchID AND Users.CompID = @CompID"
        ' The subquery reads the group of UserID from Users, so that user's Users row must already
        ' exist (AddUser first) or nothing is inserted.
        cmd.Parameters.AddWithValue("@UserID", UserID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            sqlConnection1.Open()
            ' ExecuteNonQuery reports the rows inserted: 1 when a peer row was copied, 0 when none
            ' matched.
            DoneOrNot = cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
        ' DoneOrNot keeps its default of 0 when the Catch swallows an error, so failure and "no
        ' peer found" both return 0.
        Return DoneOrNot
    End Function

    ''' <summary>
    ''' Sign-in query: returns the user and permission columns only when the ID, password, company
    ''' and branch all match exactly. An empty table means no matching credentials; Nothing means an
    ''' exception occurred.
    ''' </summary>
    Public Shared Function SelectUserInformations_ByIDAndPasswordOld(ByVal UserID As Integer, ByVal Password As String, ByVal CompID As Short, ByVal BranchID As Short) As DataSet
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr(True)) ' اتصال سريع
            Dim cmd As New SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlDataAdapter

            cmd.Connection = sqlConnection1
            ' ISNULL turns a NULL NoRePrintInvoices into 0, so readers of this column never see
            ' DBNull.
            cmd.CommandText = " Select      Users.Users_ID, Users.User_Login_Name, Users.User_Pw, Users.User_Full_Name, Users.User_Group_No, Users.User_Status, Users.Language_ID,AllowChangeSalePrice,PasswordChangeSalePrice,  " &
                               " Users.Phone_No, Users.Email_Address, Users.Address, Users.User_Birthdate, Users.Hired_Date, Users.img_Path,UserPremissions.BranchID, UserPremissions.User_ID,   " &
                               " UserPremissions.StaffMeals_Password, UserPremissions.Sample_Password, UserPremissions.ReturnProduct_Password,ChangeTotal,EndShift,  " &
                               " UserPremissions.DeleteItemOfGrid_Password, UserPremissions.OpenCash_Password, UserPremissions.Wasted_Password, UserPremissions.MaxDiscoun_Per,  " &
                               " UserPremissions.AllowOpenCash, UserPremissions.AllowStaffOperation, UserPremissions.AllowSampleOperation, UserPremissions.AllowReturnProductOperation,  " &
                               " UserPremissions.AllowWastedOperation, UserPremissions.AllowDiscounOperation, UserPremissions.PrintInvoice, UserPremissions.AllowPrintInvoice,  " &
                               " UserPremissions.AllowPremissionsEdit, UserPremissions.AllowPremissionDelete, UserPremissions.AllowPremissionAdd, UserPremissions.ReceiptVouchaers, UserPremissions.AllowReceiptVouchaers,PWAddNewItem,AllowAddNewItem ,UserPremissions.PrintProforma,UserPremissions.AllowPrintProforma ,UserPremissions.ChangePrice ,UserPremissions.AllowChangePrice ,UserPremissions.AllowEDitPriceCustomer ,PrintGiftVoucher,OnlyReturnProcess,AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode ,ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty,Gifts,Gifts_Valus ,ReceivablesSales ,ShowStoreSale , ShowProducts ,PwdChangeQty,isnull(NoRePrintInvoices,0)As NoRePrintInvoices, AllowTaxFree" &
                               " FROM Users INNER JOIN   UserPremissions On Users.Users_ID = UserPremissions.User_ID    and Users.CompID = UserPremissions.CompID and Users.BranchID = UserPremissions.BranchID " &
                               " WHERE     (Users.Users_ID = @UserID) And (Users.User_Pw = @User_Pw)  And (Users.CompID = @CompID) And (Users.BranchID = @BranchID)  "

            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.Parameters.AddWithValue("@User_Pw", Password)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)

            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Sign-in query with branch flexibility. With BranchID -1, a row in any branch of the company
    ''' matches. Otherwise, a row in the user's own branch matches, and so does any row of a
    ''' User_Group_No 6 user. On error the caller gets an empty DataSet with no tables instead of
    ''' Nothing, so code reading Tables(0) must check Tables.Count first.
    ''' </summary>
    Public Shared Function SelectUserInformations_ByIDAndPassword(ByVal UserID As Integer, ByVal Password As String, ByVal CompID As Short, ByVal BranchID As Short) As DataSet
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr(True)) ' اتصال سريع
            Dim cmd As New SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlDataAdapter

            cmd.Connection = sqlConnection1
            ' In the WHERE clause, AND binds tighter than OR. The test therefore reads "BranchID =
            ' @BranchID OR (group 6 AND the permission branch equals the user branch)", and that
            ' last condition already holds through the join. ORDER BY puts the row of the
            ' requested branch first and TOP 1 keeps it. For example, a group-6 user with rows in
            ' branches 1 and 3 signing in at branch 3 gets the branch-3 row (sort key 0) ahead of
            ' branch 1 (sort key 1).
            cmd.CommandText = " SELECT TOP 1 Users.Users_ID, Users.User_Login_Name, Users.User_Pw, Users.User_Full_Name, Users.User_Group_No, Users.User_Status, Users.Language_ID, AllowChangeSalePrice,PasswordChangeSalePrice,  " &
                   "Users.Phone_No, Users.Email_Address, Users.Address, Users.User_Birthdate, Users.Hired_Date, Users.img_Path, UserPremissions.BranchID, UserPremissions.User_ID,  " &
                   "UserPremissions.StaffMeals_Password, UserPremissions.Sample_Password, UserPremissions.ReturnProduct_Password,ChangeTotal,EndShift,  " &
                   "UserPremissions.DeleteItemOfGrid_Password, UserPremissions.OpenCash_Password, UserPremissions.Wasted_Password, UserPremissions.MaxDiscoun_Per,  " &
                   "UserPremissions.AllowOpenCash, UserPremissions.AllowStaffOperation, UserPremissions.AllowSampleOperation, UserPremissions.AllowReturnProductOperation,  " &
                   "UserPremissions.AllowWastedOperation, UserPremissions.AllowDiscounOperation, UserPremissions.PrintInvoice, UserPremissions.AllowPrintInvoice,  " &
                   "UserPremissions.AllowPremissionsEdit, UserPremissions.AllowPremissionDelete, UserPremissions.AllowPremissionAdd, UserPremissions.ReceiptVouchaers, UserPremissions.AllowReceiptVouchaers,PWAddNewItem,AllowAddNewItem ,UserPremissions.PrintProforma,UserPremissions.AllowPrintProforma ,UserPremissions.ChangePrice ,UserPremissions.AllowChangePrice ,UserPremissions.AllowEDitPriceCustomer ,PrintGiftVoucher,OnlyReturnProcess,AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode ,ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty,Gifts,Gifts_Valus ,ReceivablesSales ,ShowStoreSale , ShowProducts ,PwdChangeQty,isnull(NoRePrintInvoices,0)As NoRePrintInvoices, AllowTaxFree " &
                   " FROM Users  INNER JOIN UserPremissions On Users.Users_ID = UserPremissions.User_ID  and Users.CompID = UserPremissions.CompID AND Users.BranchID = UserPremissions.BranchID  WHERE (Users.Users_ID = @UserID) And (Users.User_Pw = @User_Pw) And (Users.CompID = @CompID)  AND ( @BranchID = -1 OR (Users.BranchID = @BranchID  or User_Group_No = 6 AND Users.BranchID = UserPremissions.BranchID) ) " &
                   " ORDER BY CASE WHEN Users.BranchID = @BranchID THEN 0 ELSE 1 END "

            ' The password is compared as given; whatever form User_Pw is stored in, the caller
            ' must pass the same form.
            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.Parameters.AddWithValue("@User_Pw", Password)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)

            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
            Return New DataSet
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Sign-in variant that takes the permission row from WorkBranchID instead of from the user's
    ''' own branch. Users and UserPremissions are joined on user ID and company only, and
    ''' UserPremissions.BranchID must equal WorkBranchID. For example, a user stored in branch 1 who
    ''' has a permission row for branch 4 can sign in with WorkBranchID 4 and receives the branch-4
    ''' permissions. Returns an empty DataSet on error, like the variant above.
    ''' </summary>
    Public Shared Function SelectUserInformations_ByIDAndPassword_CompanyAdmin(ByVal UserID As Integer, ByVal Password As String, ByVal CompID As Short, ByVal WorkBranchID As Short) As DataSet
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr(True)) ' اتصال سريع
            Dim cmd As New SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlDataAdapter

            cmd.Connection = sqlConnection1
            ' Users.BranchID is not filtered here, so the user row may come from any branch of the
            ' company.
            cmd.CommandText = " SELECT TOP 1 Users.Users_ID, Users.User_Login_Name, Users.User_Pw, Users.User_Full_Name, Users.User_Group_No, Users.User_Status, Users.Language_ID, AllowChangeSalePrice,PasswordChangeSalePrice,  " &
                   "Users.Phone_No, Users.Email_Address, Users.Address, Users.User_Birthdate, Users.Hired_Date, Users.img_Path, UserPremissions.BranchID, UserPremissions.User_ID,  " &
                   "UserPremissions.StaffMeals_Password, UserPremissions.Sample_Password, UserPremissions.ReturnProduct_Password,ChangeTotal,EndShift,  " &
                   "UserPremissions.DeleteItemOfGrid_Password, UserPremissions.OpenCash_Password, UserPremissions.Wasted_Password, UserPremissions.MaxDiscoun_Per,  " &
                   "UserPremissions.AllowOpenCash, UserPremissions.AllowStaffOperation, UserPremissions.AllowSampleOperation, UserPremissions.AllowReturnProductOperation,  " &
                   "UserPremissions.AllowWastedOperation, UserPremissions.AllowDiscounOperation, UserPremissions.PrintInvoice, UserPremissions.AllowPrintInvoice,  " &
                   "UserPremissions.AllowPremissionsEdit, UserPremissions.AllowPremissionDelete, UserPremissions.AllowPremissionAdd, UserPremissions.ReceiptVouchaers, UserPremissions.AllowReceiptVouchaers,PWAddNewItem,AllowAddNewItem ,UserPremissions.PrintProforma,UserPremissions.AllowPrintProforma ,UserPremissions.ChangePrice ,UserPremissions.AllowChangePrice ,UserPremissions.AllowEDitPriceCustomer ,PrintGiftVoucher,OnlyReturnProcess,AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode ,ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty,Gifts,Gifts_Valus ,ReceivablesSales ,ShowStoreSale , ShowProducts ,PwdChangeQty,isnull(NoRePrintInvoices,0)As NoRePrintInvoices, AllowTaxFree " &
                   " FROM Users  INNER JOIN UserPremissions On Users.Users_ID = UserPremissions.User_ID  AND Users.CompID = UserPremissions.CompID  WHERE (Users.Users_ID = @UserID) And (Users.User_Pw = @User_Pw) And (Users.CompID = @CompID)  AND (UserPremissions.BranchID = @WorkBranchID) "

            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.Parameters.AddWithValue("@User_Pw", Password)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@WorkBranchID", WorkBranchID)

            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
            Return New DataSet
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID, login name and stored password of one user in a company and branch. Nothing
    ''' on error.
    ''' </summary>
    Public Shared Function SelectUserPwd_WhenDemo(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlDataAdapter

            cmd.Connection = sqlConnection1
            cmd.CommandText = " Select  Users.Users_ID, Users.User_Login_Name, Users.User_Pw  " &
                              " FROM  Users  WHERE (Users.Users_ID = @UserID) and CompID=@CompID and BranchID=@BranchID "

            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Returns user columns joined with the user's permission row. Both tables are pinned to the
    ''' same company and branch by the WHERE clause rather than by the join condition, which gives
    ''' the same pairing. This column set is smaller than the sign-in queries: it has no
    ''' ReceivablesSales, ShowStoreSale, ShowProducts, PwdChangeQty, NoRePrintInvoices or
    ''' AllowTaxFree. Nothing on error.
    ''' </summary>
    Public Shared Function SelectUserInformations_UserID(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlDataAdapter

            cmd.Connection = sqlConnection1
            cmd.CommandText = " Select      Users.Users_ID, Users.User_Login_Name, Users.User_Pw, Users.User_Full_Name, Users.User_Group_No, Users.User_Status, Users.Language_ID,AllowChangeSalePrice,PasswordChangeSalePrice,  " &
                              "Users.Phone_No, Users.Email_Address, Users.Address, Users.User_Birthdate, Users.Hired_Date, Users.img_Path, UserPremissions.User_ID,   " &
                              "UserPremissions.StaffMeals_Password, UserPremissions.Sample_Password, UserPremissions.ReturnProduct_Password,ChangeTotal,EndShift,  " &
                              "UserPremissions.DeleteItemOfGrid_Password, UserPremissions.OpenCash_Password, UserPremissions.Wasted_Password, UserPremissions.MaxDiscoun_Per,  " &
                              "UserPremissions.AllowOpenCash, UserPremissions.AllowStaffOperation, UserPremissions.AllowSampleOperation, UserPremissions.AllowReturnProductOperation,  " &
                              "UserPremissions.AllowWastedOperation, UserPremissions.AllowDiscounOperation, UserPremissions.PrintInvoice, UserPremissions.AllowPrintInvoice,     " &
                              "UserPremissions.AllowPremissionsEdit, UserPremissions.AllowPremissionDelete, UserPremissions.AllowPremissionAdd, UserPremissions.ReceiptVouchaers, UserPremissions.AllowReceiptVouchaers,PWAddNewItem,AllowAddNewItem ,UserPremissions.PrintProforma,UserPremissions.AllowPrintProforma ,UserPremissions.ChangePrice ,UserPremissions.AllowChangePrice ,UserPremissions.AllowEDitPriceCustomer ,PrintGiftVoucher,OnlyReturnProcess,AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode ,ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty,Gifts,Gifts_Valus " &
                              " FROM         Users INNER JOIN   UserPremissions On Users.Users_ID = UserPremissions.User_ID   WHERE     (Users.Users_ID = @UserID)  and Users.CompID=@CompID and Users.BranchID=@BranchID and UserPremissions.CompID=@CompID and UserPremissions.BranchID=@BranchID "

            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Returns ID, Description, Status and Password from SettingsProgram for PointNumber 1 in a
    ''' company. BranchID -1 returns the rows of every branch. Nothing on error.
    ''' </summary>
    Public Shared Function FillSettingsOfProgram(ByVal CompID As Short, ByVal BranchID As Short) As DataTable
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim returnValue As New DataTable
            Dim reader As New SqlDataAdapter

            cmd.Connection = sqlConnection1
            cmd.CommandText = "Select     ID, Description, Status,Password " +
                                "FROM         SettingsProgram WHERE     (PointNumber = @PointNumber) and CompID=@CompID and (BranchID=@BranchID or @BranchID=-1 ) "
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            ' The point number is fixed at 1 rather than taken from the caller.
            cmd.Parameters.AddWithValue("@PointNumber", 1)

            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        End Try
    End Function
#End Region

#Region " Function dtGetUserGroup "
    ''' <summary>
    ''' Returns every UserGroups row with its ID and both description columns. The query has no
    ''' WHERE clause, so the result is the same for any company and branch. There is no Try, so
    ''' errors reach the caller.
    ''' </summary>
    Public Shared Function dtGetUserGroup(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim returnValue As New DataTable
        Dim reader As New SqlDataAdapter
        cmd.Connection = sqlConnection1
        cmd.CommandText = "Select UserGroup_ID, UserGroup_ADesc,UserGroup_EDesc FROM  UserGroups"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        reader.SelectCommand = cmd
        reader.Fill(returnValue)
        ' Fill has already closed the connection it opened, so these three calls only release the
        ' objects.
        sqlConnection1.Dispose()
        cmd.Dispose()
        reader.Dispose()

        Return returnValue

    End Function
#End Region

#Region " Function dtGetUsersByGroup "
    ''' <summary>
    ''' Returns active users (User_Status = 1) of a company as ID, login name and full name.
    ''' BranchID -1 covers all branches, and UserGroupID -1 skips the group filter. For example,
    ''' (-1, 1, -1) lists every active user of company 1, while (2, 1, 3) lists the active group-2
    ''' users of branch 3. The arguments are untyped, so AddWithValue takes each SQL type from the
    ''' runtime value.
    ''' </summary>
    Public Shared Function dtGetUsersByGroup(ByVal UserGroupID, ByVal CompID, ByVal BranchID) As DataTable
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim returnValue As New DataTable
        Dim reader As New SqlDataAdapter
        cmd.Connection = sqlConnection1
        cmd.CommandText = "Select Users_ID, User_Login_Name, User_Full_Name FROM  Users WHERE User_Status = 1 AND CompID=@CompID AND (BranchID=@BranchID or @BranchID=-1 ) "
        ' The group clause and its parameter are added together. Appending one without the other
        ' would make the server reject @UserGroupID as undeclared.
        If UserGroupID <> -1 Then
            cmd.CommandText &= " And (User_Group_No = @UserGroupID)"
            cmd.Parameters.AddWithValue("@UserGroupID", UserGroupID)
        End If
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        reader.SelectCommand = cmd
        reader.Fill(returnValue)
        sqlConnection1.Dispose()
        cmd.Dispose()
        reader.Dispose()

        Return returnValue

    End Function

#End Region

#Region " Function dtGetUserLang "
    ''' <summary>
    ''' Returns ID and Desc for every Language row. Desc is bracketed because DESC is a T-SQL
    ''' keyword. There is no Try, so errors reach the caller.
    ''' </summary>
    Public Shared Function dtGetUserLang() As DataTable
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim returnValue As New DataTable
        Dim reader As New SqlDataAdapter
        cmd.Connection = sqlConnection1
        cmd.CommandText = "Select ID, [Desc] FROM Language"
        reader.SelectCommand = cmd
        reader.Fill(returnValue)
        Return returnValue

    End Function
#End Region
#Region "userLoginName_Validation"
    ''' <summary>
    ''' Returns True when the login name is free. The query counts Users rows whose name equals
    ''' loginName but differs from OldName. For an edit that keeps the name, "sara" and "sara" give
    ''' name = 'sara' AND name &lt;&gt; 'sara', which matches nothing, so the count is 0 and the
    ''' result is True. For a new user, "sara" with the default OldName " " counts any existing
    ''' "sara" and returns False. The count spans the whole Users table.
    ''' </summary>
    Public Shared Function userLoginName_Validation(loginName As Object, CompID As Object, BranchID As Object, Optional ByVal OldName As Object = " ") As Boolean
        Dim SqlComand As New SqlCommand
        Dim Sqlconnection As New SqlConnection(ConStr)
        SqlComand.CommandText = "SELECT     COUNT(Users_ID) AS countUserID " &
                                 "FROM   Users " &
                                " WHERE (User_Login_Name = @New_User_Login_Name) AND (User_Login_Name <> @Old_User_Login_Name)"

        ' Exceptions are not caught here: the Try below has only a Finally, so an error propagates
        ' after the connection is closed.
        SqlComand.Connection = Sqlconnection
        SqlComand.Parameters.AddWithValue("@New_User_Login_Name", loginName)
        SqlComand.Parameters.AddWithValue("@Old_User_Login_Name", OldName)
        SqlComand.Parameters.AddWithValue("@CompID", CompID)
        SqlComand.Parameters.AddWithValue("@BranchID", BranchID)

        ' The result starts as False, and only a count of exactly 0 turns it True.
        userLoginName_Validation = False

        Try
            Sqlconnection.Open()
            If Not IsDBNull(SqlComand.ExecuteScalar) Then
                ' ExecuteScalar runs the query a second time here. The count is compared as a
                ' number, so 0 gives True and any positive count gives False.
                If SqlComand.ExecuteScalar = 0 Then
                    userLoginName_Validation = True
                Else
                    userLoginName_Validation = False
                End If
            End If
        Finally
            If Sqlconnection.State = ConnectionState.Open Then Sqlconnection.Close()
        End Try

    End Function

#End Region
#Region " Function To Add User Permissions  "

    ''' <summary>
    ''' Inserts one UserPremissions row from a user's permission settings for a company and branch.
    ''' It returns the value found in the "ReturnValue" parameter. Text and password arguments that
    ''' are Nothing or "" are stored as NULL where they are checked. Boolean arguments go in as bit
    ''' parameters. CaptenBackgroundHoldColor, CaptenNameHoldColor and PWDBtnSplit are not in the
    ''' column list; only UpdateUserPermission writes them. Exceptions propagate after the
    ''' connection is closed.
    ''' </summary>
    Public Shared Function AddUserPermission(ByVal User_ID As Integer, ByVal StaffMealPass As String, ByVal SamplePass As String,
                                             ByVal ReturnProductPass As String, ByVal DeleteGridPass As String, ByVal MaxDiscoun As String, ByVal OpenCashPass As String,
                                             ByVal AllowOpenCash As Boolean, ByVal WastedPass As String, ByVal AllowStaffOperation As Boolean,
                                             ByVal AllowSampleOperation As Boolean, ByVal AllowReturenOperation As Boolean, ByVal AllowWastedOperation As Boolean,
                                             ByVal AllowDiscountOperation As Boolean, ByVal AllowPrintInvoice As Boolean, ByVal PrintInvoice As String,
                                               ByVal AllowPremissionsEdit As Boolean,
                                             ByVal AllowPremissionDelete As Boolean, ByVal AllowPremissionAdd As Boolean, ByVal ReceiptVouchaers As String, ByVal AllowReceiptVouchaers As Boolean,
                                              ByVal PWAddNewItem As String, ByVal AllowAddNewItem As Boolean,
                                              ByVal PrintProforma As String,
                                              ByVal AllowPrintProforma As Boolean,
                                             ByVal ChangePrice As String, ByVal AllowChangePrice As Boolean, ByVal AllowEDitPriceCustomer As Boolean, ByVal AllowChangeSalePrice As Boolean, ByVal PasswordChangeSalePrice As String, ByVal ChangeTotal As Boolean, ByVal PrintGiftVoucher As Boolean, ByVal OnlyReturnProcess As Boolean, ByVal AddIssues As Boolean, ByVal AddPurchases As Boolean, ByVal AddReceipts As Boolean, ByVal AddReturnPurchases As Boolean, ByVal AddTransfer As Boolean, ByVal PrintBarcode As Boolean, ByVal ExitFromSalesScreen As String, ByVal GetBackup As Boolean, ByVal PasswordDeleteItems As String, ByVal OperSalesReport As Boolean, ByVal ChangePermitions As Boolean, ByVal AllowManufacturingQty As Boolean,
                                             ByVal Gift As Integer, ByVal AllowGifte As Boolean, ByVal ReceivablesSales As Boolean, ByVal ShowStoreSale As Boolean, ByVal ShowProducts As Boolean, ByVal PwdChangeQty As String, ByVal NoinvoicePrinted As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal AllowTaxFree As Boolean) As Object
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = sqlConnection1
        ' The column list and the VALUES list pair up by position. The parameter names do not
        ' always match the column names: @NoinvoicePrinted fills NoRePrintInvoices.
        cmd.CommandText = " INSERT INTO UserPremissions  " &
                            " (StaffMeals_Password, Sample_Password, ReturnProduct_Password, DeleteItemOfGrid_Password, OpenCash_Password, Wasted_Password, MaxDiscoun_Per,  " &
                            " AllowOpenCash, AllowStaffOperation, AllowSampleOperation, AllowReturnProductOperation, AllowWastedOperation, AllowDiscounOperation, User_ID,  " &
                            " AllowPrintInvoice, PrintInvoice, AllowPremissionAdd, AllowPremissionDelete, AllowPremissionsEdit, ReceiptVouchaers, AllowReceiptVouchaers,PWAddNewItem,AllowAddNewItem,PrintProforma,AllowPrintProforma,ChangePrice,AllowChangePrice,AllowEDitPriceCustomer,AllowChangeSalePrice,PasswordChangeSalePrice,ChangeTotal,PrintGiftVoucher,OnlyReturnProcess,AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode,ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty,Gifts,Gifts_Valus ,ReceivablesSales,ShowStoreSale,ShowProducts,PwdChangeQty,NoRePrintInvoices,CompID,BranchID,AllowTaxFree)   " &
                            " VALUES    " &
                            " (@StaffMeals_Password,@Sample_Password,@ReturnProduct_Password,@DeleteItemOfGrid_Password,@OpenCash_Password,@Wasted_Password,@MaxDiscoun_Per,@AllowOpenCash,@AllowStaffOperation,@AllowSampleOperation," &
                            " @AllowReturnProductOperation,@AllowWastedOperation,@AllowDiscounOperation,@User_ID,@AllowPrintInvoice,@PrintInvoice,@AllowPremissionAdd,@AllowPremissionDelete,@AllowPremissionsEdit,@ReceiptVouchaers,@AllowReceiptVouchaers,@PWAddNewItem,@AllowAddNewItem,@PrintProforma,@AllowPrintProforma,@ChangePrice,@AllowChangePrice,@AllowEDitPriceCustomer,@AllowChangeSalePrice,@PasswordChangeSalePrice,@ChangeTotal,@PrintGiftVoucher,@OnlyReturnProcess,@AddIssues, @AddPurchases, @AddReceipts, @AddReturnPurchases, @AddTransfer, @PrintBarcode,@ExitFromSalesScreen,@GetBackup,@PasswordDeleteItems, @OperSalesReport,@ChangePermitions,@AllowManufacturingQty,@Gifts,@Gifts_Valus ,@ReceivablesSales,@ShowStoreSale,@ShowProducts,@PwdChangeQty,@NoinvoicePrinted,@CompID,@BranchID,@AllowTaxFree)"


        ' A VB String equal to Nothing covers both Nothing and "", so a blank password box is
        ' stored as NULL. The same check is repeated for each optional text field that follows.
        If OpenCashPass = Nothing Then
            cmd.Parameters.AddWithValue("@OpenCash_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@OpenCash_Password", OpenCashPass)
        End If
        If StaffMealPass = Nothing Then
            cmd.Parameters.AddWithValue("@StaffMeals_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@StaffMeals_Password", StaffMealPass)
        End If
        If SamplePass = Nothing Then
            cmd.Parameters.AddWithValue("@Sample_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Sample_Password", SamplePass)
        End If
        If PwdChangeQty = Nothing Then
            cmd.Parameters.AddWithValue("@PwdChangeQty", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PwdChangeQty", PwdChangeQty)
        End If
        If NoinvoicePrinted = Nothing Then
            cmd.Parameters.AddWithValue("@NoinvoicePrinted", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@NoinvoicePrinted", NoinvoicePrinted)
        End If


        If ReturnProductPass = Nothing Then
            cmd.Parameters.AddWithValue("@ReturnProduct_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@ReturnProduct_Password", ReturnProductPass)
        End If
        If WastedPass = Nothing Then
            cmd.Parameters.AddWithValue("@Wasted_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Wasted_Password", WastedPass)
        End If
        ' MaxDiscoun arrives as a String and is sent as a text parameter, leaving any conversion
        ' to the column's type to SQL Server.
        If MaxDiscoun = Nothing Then
            cmd.Parameters.AddWithValue("@MaxDiscoun_Per", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@MaxDiscoun_Per", MaxDiscoun)
        End If
        If PrintInvoice = Nothing Then
            cmd.Parameters.AddWithValue("@PrintInvoice", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PrintInvoice", PrintInvoice)
        End If
        If ReceiptVouchaers = Nothing Then
            cmd.Parameters.AddWithValue("@ReceiptVouchaers", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@ReceiptVouchaers", ReceiptVouchaers)
        End If
        If PWAddNewItem = Nothing Then
            cmd.Parameters.AddWithValue("@PWAddNewItem", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PWAddNewItem", PWAddNewItem)
        End If
        If PrintProforma = Nothing Then
            cmd.Parameters.AddWithValue("@PrintProforma", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PrintProforma", PrintProforma)
        End If
        If ChangePrice = Nothing Then
            cmd.Parameters.AddWithValue("@ChangePrice", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@ChangePrice", ChangePrice)
        End If

        If AllowChangeSalePrice.ToString = Nothing Then
            cmd.Parameters.AddWithValue("@AllowChangeSalePrice", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@AllowChangeSalePrice", AllowChangeSalePrice)
        End If


        ' PasswordChangeSalePrice, DeleteGridPass, ExitFromSalesScreen and PasswordDeleteItems are
        ' passed as given, without the NULL mapping, so an empty string is stored as an empty
        ' string.
        cmd.Parameters.AddWithValue("@PasswordChangeSalePrice", PasswordChangeSalePrice)

        cmd.Parameters.AddWithValue("@User_ID", User_ID)
        cmd.Parameters.AddWithValue("@DeleteItemOfGrid_Password", DeleteGridPass)
        cmd.Parameters.AddWithValue("@AllowOpenCash", AllowOpenCash)
        cmd.Parameters.AddWithValue("@AllowStaffOperation", AllowStaffOperation)
        cmd.Parameters.AddWithValue("@AllowSampleOperation", AllowSampleOperation)
        cmd.Parameters.AddWithValue("@AllowReturnProductOperation", AllowReturenOperation)
        cmd.Parameters.AddWithValue("@AllowWastedOperation", AllowWastedOperation)
        cmd.Parameters.AddWithValue("@AllowDiscounOperation", AllowDiscountOperation)
        cmd.Parameters.AddWithValue("@AllowPrintInvoice", AllowPrintInvoice)
        cmd.Parameters.AddWithValue("@AllowPremissionsEdit", AllowPremissionsEdit)
        cmd.Parameters.AddWithValue("@AllowPremissionAdd", AllowPremissionAdd)
        cmd.Parameters.AddWithValue("@AllowPremissionDelete", AllowPremissionDelete)
        cmd.Parameters.AddWithValue("@AllowReceiptVouchaers", AllowReceiptVouchaers)
        cmd.Parameters.AddWithValue("@AllowAddNewItem", AllowAddNewItem)
        cmd.Parameters.AddWithValue("@ChangeTotal", ChangeTotal)
        cmd.Parameters.AddWithValue("@PrintGiftVoucher", PrintGiftVoucher)
        cmd.Parameters.AddWithValue("@AllowPrintProforma", AllowPrintProforma)
        cmd.Parameters.AddWithValue("@AllowChangePrice", AllowChangePrice)
        cmd.Parameters.AddWithValue("@AllowEDitPriceCustomer", AllowEDitPriceCustomer)
        cmd.Parameters.AddWithValue("@OnlyReturnProcess", OnlyReturnProcess)
        cmd.Parameters.AddWithValue("@AddIssues", AddIssues)
        cmd.Parameters.AddWithValue("@AddPurchases", AddPurchases)
        cmd.Parameters.AddWithValue("@AddReceipts", AddReceipts)
        cmd.Parameters.AddWithValue("@AddReturnPurchases", AddReturnPurchases)
        cmd.Parameters.AddWithValue("@AddTransfer", AddTransfer)
        cmd.Parameters.AddWithValue("@PrintBarcode", PrintBarcode)
        cmd.Parameters.AddWithValue("@ExitFromSalesScreen", ExitFromSalesScreen)
        cmd.Parameters.AddWithValue("@GetBackup", GetBackup)
        cmd.Parameters.AddWithValue("@PasswordDeleteItems", PasswordDeleteItems)
        cmd.Parameters.AddWithValue("@OperSalesReport", OperSalesReport)
        cmd.Parameters.AddWithValue("@ChangePermitions", ChangePermitions)
        cmd.Parameters.AddWithValue("@AllowManufacturingQty", AllowManufacturingQty)
        ' The argument names cross over here: the Boolean AllowGifte fills the Gifts column, and
        ' the Integer Gift fills Gifts_Valus.
        cmd.Parameters.AddWithValue("@Gifts", AllowGifte)
        cmd.Parameters.AddWithValue("@Gifts_Valus", Gift)
        cmd.Parameters.AddWithValue("@ReceivablesSales", ReceivablesSales)
        cmd.Parameters.AddWithValue("@ShowStoreSale", ShowStoreSale)
        cmd.Parameters.AddWithValue("@ShowProducts", ShowProducts)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@AllowTaxFree", AllowTaxFree)
        ' The starting 0 only fixes the parameter type as int. The value returned is what the
        ' server sets after execution.
        Dim UserActionReturnID As Integer
        cmd.Parameters.AddWithValue("ReturnValue", UserActionReturnID)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        ' The Try has no Catch: an error skips the assignment and the Return, closes the
        ' connection in the Finally, and propagates to the caller.
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()
            UserActionReturnID = cmd.Parameters("ReturnValue").Value
        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
        Return UserActionReturnID
    End Function

#End Region

#Region " Function To Delete User Permissions  "
    ''' <summary>
    ''' Deletes the permission row of one user in a company and branch. Errors are swallowed, and
    ''' the Object result is always Nothing.
    ''' </summary>
    Public Shared Function DeleteUserPermission(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Object

        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = sqlConnection1
        cmd.CommandText = "DELETE FROM UserPremissions WHERE     (User_ID = @UserID) and CompID=@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@UserID", UserID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If

        End Try
    End Function

#End Region

#Region " Function To Update User Permissions  "

    ''' <summary>
    ''' Rewrites every column of a user's permission row in a company and branch, including the
    ''' caption colours and PWDBtnSplit that AddUserPermission leaves out. Exceptions are rethrown.
    ''' After a successful update it calls UpdateChangePermitionsPermission, which turns
    ''' ChangePermitions back on for this user when no row in the branch holds it. AllowTaxFree is
    ''' an Integer here, while AddUserPermission takes a Boolean.
    ''' </summary>
    Public Shared Function UpdateUserPermission(ByVal User_ID As Integer, ByVal StaffMealPass As String, ByVal SamplePass As String,
                                                ByVal ReturnProductPass As String, ByVal DeleteGridPass As String, ByVal MaxDiscoun As String,
                                                ByVal OpenCashPass As String, ByVal AllowOpenCash As Boolean, ByVal WastedPass As String,
                                                ByVal AllowStaffOperation As Boolean, ByVal AllowSampleOperation As Boolean, ByVal AllowReturenOperation As Boolean,
                                                ByVal AllowWastedOperation As Boolean, ByVal AllowDiscountOperation As Boolean,
                                                ByVal AllowPrintInvoice As Boolean, ByVal PrintInvoice As String, ByVal AllowPremissionsEdit As Boolean,
                                                ByVal AllowPremissionDelete As Boolean, ByVal AllowPremissionAdd As Boolean, ByVal ReceiptVouchaers As String, ByVal AllowReceiptVouchaers As Boolean,
                                                ByVal PWAddNewItem As String, ByVal AllowAddNewItem As Boolean,
                                                ByVal PrintProforma As String,
                                                ByVal AllowPrintProforma As Boolean, ByVal ChangePrice As String,
                                                ByVal AllowChangePrice As Boolean, ByVal AllowEDitPriceCustomer As Boolean, ByVal AllowChangeSalePrice As Boolean, ByVal PasswordChangeSalePrice As String, ByVal ChangeTotal As Boolean, ByVal PrintGiftVoucher As Boolean, ByVal OnlyReturnProcess As Boolean, ByVal AddIssues As Boolean, ByVal AddPurchases As Boolean, ByVal AddReceipts As Boolean, ByVal AddReturnPurchases As Boolean, ByVal AddTransfer As Boolean, ByVal PrintBarcode As Boolean, ByVal ExitFromSalesScreen As String, ByVal GetBackup As Boolean, ByVal PasswordDeleteItems As String, ByVal OperSalesReport As Boolean, ByVal ChangePermitions As Boolean, ByVal AllowManufacturingQty As Boolean,
                                                ByVal Gift As Integer, ByVal AllowGifte As Boolean, ByVal ReceivablesSales As Boolean, ByVal ShowStoreSale As Boolean, ByVal ShowProducts As Boolean, ByVal CaptenBackgroundHoldColor As String, ByVal CaptenNameHoldColor As String, ByVal PWDBtnSplit As String, ByVal PwdChangeQty As String, ByVal NoinvoicePrinted As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal AllowTaxFree As Integer) As Object

        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = sqlConnection1
        ' Every column in SET must have a parameter below. The WHERE clause matches User_ID,
        ' CompID and BranchID, so only the row for that branch changes.
        cmd.CommandText = " UPDATE    UserPremissions  " &
                         "SET             " &
                         " StaffMeals_Password = @StaffMeals_Password, Sample_Password = @Sample_Password, ReturnProduct_Password = @ReturnProduct_Password, " &
                          " DeleteItemOfGrid_Password = @DeleteItemOfGrid_Password, OpenCash_Password = @OpenCash_Password, Wasted_Password = @Wasted_Password, " &
                          " MaxDiscoun_Per = @MaxDiscoun_Per, AllowOpenCash = @AllowOpenCash, AllowStaffOperation = @AllowStaffOperation,  " &
                          " AllowSampleOperation = @AllowSampleOperation, AllowReturnProductOperation = @AllowReturnProductOperation, AllowWastedOperation = @AllowWastedOperation, " &
                          " AllowDiscounOperation = @AllowDiscounOperation, PrintInvoice = @PrintInvoice, AllowPrintInvoice = @AllowPrintInvoice,  " &
                          " AllowPremissionsEdit = @AllowPremissionsEdit, AllowPremissionDelete = @AllowPremissionDelete  , AllowPremissionAdd = @AllowPremissionAdd ,ReceiptVouchaers = @ReceiptVouchaers, " &
                          " AllowReceiptVouchaers = @AllowReceiptVouchaers,PWAddNewItem=@PWAddNewItem,AllowAddNewItem=@AllowAddNewItem,PrintProforma=@PrintProforma,AllowPrintProforma=@AllowPrintProforma,ChangePrice=@ChangePrice,AllowChangePrice=@AllowChangePrice,AllowEDitPriceCustomer=@AllowEDitPriceCustomer,AllowChangeSalePrice = @AllowChangeSalePrice,PasswordChangeSalePrice = @PasswordChangeSalePrice, ChangeTotal = @ChangeTotal ,PrintGiftVoucher = @PrintGiftVoucher, OnlyReturnProcess = @OnlyReturnProcess ,AddIssues =@AddIssues, AddPurchases = @AddPurchases, AddReceipts = @AddReceipts, AddReturnPurchases = @AddReturnPurchases, AddTransfer = @AddTransfer, PrintBarcode =@PrintBarcode, ExitFromSalesScreen = @ExitFromSalesScreen,GetBackup = @GetBackup , PasswordDeleteItems = @PasswordDeleteItems, OperSalesReport = @OperSalesReport, ChangePermitions = @ChangePermitions ,AllowManufacturingQty = @AllowManufacturingQty,Gifts=@Gifts,Gifts_Valus=@Gifts_Valus , ReceivablesSales=@ReceivablesSales , ShowStoreSale = @ShowStoreSale , ShowProducts = @ShowProducts,CaptenBackgroundHoldColor=@CaptenBackgroundHoldColor,CaptenNameHoldColor=@CaptenNameHoldColor,PWDBtnSplit=@PWDBtnSplit,PwdChangeQty=@PwdChangeQty,NoRePrintInvoices=@NoinvoicePrinted , AllowTaxFree=@AllowTaxFree " &
                          " WHERE     (User_ID = @User_ID)  and CompID=@CompID and BranchID=@BranchID "

        If OpenCashPass = Nothing Then
            cmd.Parameters.AddWithValue("@OpenCash_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@OpenCash_Password", OpenCashPass)
        End If
        If StaffMealPass = Nothing Then
            cmd.Parameters.AddWithValue("@StaffMeals_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@StaffMeals_Password", StaffMealPass)
        End If
        If SamplePass = Nothing Then
            cmd.Parameters.AddWithValue("@Sample_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Sample_Password", SamplePass)
        End If

        If ReturnProductPass = Nothing Then
            cmd.Parameters.AddWithValue("@ReturnProduct_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@ReturnProduct_Password", ReturnProductPass)
        End If
        If WastedPass = Nothing Then
            cmd.Parameters.AddWithValue("@Wasted_Password", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@Wasted_Password", WastedPass)
        End If
        If MaxDiscoun = Nothing Then
            cmd.Parameters.AddWithValue("@MaxDiscoun_Per", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@MaxDiscoun_Per", MaxDiscoun)
        End If
        If PrintInvoice = Nothing Then
            cmd.Parameters.AddWithValue("@PrintInvoice", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PrintInvoice", PrintInvoice)
        End If
        If PwdChangeQty = Nothing Then
            cmd.Parameters.AddWithValue("@PwdChangeQty", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PwdChangeQty", PwdChangeQty)
        End If
        If ReceiptVouchaers = Nothing Then
            cmd.Parameters.AddWithValue("@ReceiptVouchaers", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@ReceiptVouchaers", ReceiptVouchaers)
        End If
        If PWAddNewItem = Nothing Then
            cmd.Parameters.AddWithValue("@PWAddNewItem", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PWAddNewItem", PWAddNewItem)
        End If
        If PrintProforma = Nothing Then
            cmd.Parameters.AddWithValue("@PrintProforma", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PrintProforma", PrintProforma)
        End If
        If ChangePrice = Nothing Then
            cmd.Parameters.AddWithValue("@ChangePrice", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@ChangePrice", ChangePrice)
        End If
        If AllowChangeSalePrice.ToString = Nothing Then
            cmd.Parameters.AddWithValue("@AllowChangeSalePrice", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@AllowChangeSalePrice", AllowChangeSalePrice)
        End If
        ' The caption colours and PWDBtnSplit map Nothing or "" to NULL, the same way the password
        ' fields do.
        If CaptenBackgroundHoldColor = Nothing Then
            cmd.Parameters.AddWithValue("@CaptenBackgroundHoldColor", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@CaptenBackgroundHoldColor", CaptenBackgroundHoldColor)
        End If

        If CaptenNameHoldColor = Nothing Then
            cmd.Parameters.AddWithValue("@CaptenNameHoldColor", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@CaptenNameHoldColor", CaptenNameHoldColor)
        End If

        If PWDBtnSplit = Nothing Then
            cmd.Parameters.AddWithValue("@PWDBtnSplit", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@PWDBtnSplit", PWDBtnSplit)
        End If

        If NoinvoicePrinted = Nothing Then
            cmd.Parameters.AddWithValue("@NoinvoicePrinted", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@NoinvoicePrinted", NoinvoicePrinted)
        End If

        cmd.Parameters.AddWithValue("@PasswordChangeSalePrice", PasswordChangeSalePrice)

        ' @User_ID is the key of the row being updated.
        cmd.Parameters.AddWithValue("@User_ID", User_ID)
        cmd.Parameters.AddWithValue("@DeleteItemOfGrid_Password", DeleteGridPass)
        cmd.Parameters.AddWithValue("@AllowOpenCash", AllowOpenCash)
        cmd.Parameters.AddWithValue("@AllowStaffOperation", AllowStaffOperation)
        cmd.Parameters.AddWithValue("@AllowSampleOperation", AllowSampleOperation)
        cmd.Parameters.AddWithValue("@AllowReturnProductOperation", AllowReturenOperation)
        cmd.Parameters.AddWithValue("@AllowWastedOperation", AllowWastedOperation)
        cmd.Parameters.AddWithValue("@AllowDiscounOperation", AllowDiscountOperation)
        cmd.Parameters.AddWithValue("@AllowPrintInvoice", AllowPrintInvoice)
        cmd.Parameters.AddWithValue("@AllowPremissionsEdit", AllowPremissionsEdit)
        cmd.Parameters.AddWithValue("@AllowPremissionAdd", AllowPremissionAdd)
        cmd.Parameters.AddWithValue("@AllowPremissionDelete", AllowPremissionDelete)
        cmd.Parameters.AddWithValue("@AllowReceiptVouchaers", AllowReceiptVouchaers)
        cmd.Parameters.AddWithValue("@AllowAddNewItem", AllowAddNewItem)
        cmd.Parameters.AddWithValue("@AllowPrintProforma", AllowPrintProforma)
        cmd.Parameters.AddWithValue("@AllowChangePrice", AllowChangePrice)
        cmd.Parameters.AddWithValue("@AllowEDitPriceCustomer", AllowEDitPriceCustomer)
        cmd.Parameters.AddWithValue("@ChangeTotal", ChangeTotal)
        cmd.Parameters.AddWithValue("@PrintGiftVoucher", PrintGiftVoucher)
        cmd.Parameters.AddWithValue("@OnlyReturnProcess", OnlyReturnProcess)
        cmd.Parameters.AddWithValue("@AddIssues", AddIssues)
        cmd.Parameters.AddWithValue("@AddPurchases", AddPurchases)
        cmd.Parameters.AddWithValue("@AddReceipts", AddReceipts)
        cmd.Parameters.AddWithValue("@AddReturnPurchases", AddReturnPurchases)
        cmd.Parameters.AddWithValue("@AddTransfer", AddTransfer)
        cmd.Parameters.AddWithValue("@PrintBarcode", PrintBarcode)
        cmd.Parameters.AddWithValue("@ExitFromSalesScreen", ExitFromSalesScreen)
        cmd.Parameters.AddWithValue("@GetBackup", GetBackup)
        cmd.Parameters.AddWithValue("@PasswordDeleteItems", PasswordDeleteItems)
        cmd.Parameters.AddWithValue("@OperSalesReport", OperSalesReport)
        cmd.Parameters.AddWithValue("@ChangePermitions", ChangePermitions)
        cmd.Parameters.AddWithValue("@AllowManufacturingQty", AllowManufacturingQty)
        cmd.Parameters.AddWithValue("@Gifts", AllowGifte)
        cmd.Parameters.AddWithValue("@Gifts_Valus", Gift)
        cmd.Parameters.AddWithValue("@ReceivablesSales", ReceivablesSales)
        cmd.Parameters.AddWithValue("@ShowStoreSale", ShowStoreSale)
        cmd.Parameters.AddWithValue("@ShowProducts", ShowProducts)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        ' AllowTaxFree is an Integer, so AddWithValue sends it as int, not bit; the server
        ' converts it to the column type.
        cmd.Parameters.AddWithValue("@AllowTaxFree", AllowTaxFree)
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Rethrowing here also skips the UpdateChangePermitionsPermission call below, so that
            ' check runs only after a successful update.
            Throw
        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If

        End Try
        ' This runs on its own connection after the update has completed, so the two statements
        ' are not in one transaction. For example, if the only holder of ChangePermitions clears
        ' it on their own row, the count becomes 0, and this call sets it back to 1 for that user.
        ' Its result is discarded.
        UpdateChangePermitionsPermission(User_ID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' If no permission row in the company and branch has ChangePermitions = 1, this grants it to
    ''' the given user; otherwise it changes nothing. This keeps at least one holder in the branch,
    ''' provided the given user has a permission row there. Errors are swallowed, and the result is
    ''' always Nothing.
    ''' </summary>
    Public Shared Function UpdateChangePermitionsPermission(ByVal User_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Object

        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = sqlConnection1
        ' The IF and the UPDATE run in one batch on the server with the same parameter values.
        ' When the count is 1 or more, the UPDATE is skipped.
        cmd.CommandText = " If (SELECT Count (*) FROM UserPremissions WHERE ChangePermitions = 1 and CompID=@CompID and BranchID=@BranchID ) = 0 " &
                         " BEGIN" &
                         " UPDATE    UserPremissions " &
                         " SET" &
                         " ChangePermitions = 1 " &
                         " WHERE     (User_ID = @User_ID) and CompID=@CompID and BranchID=@BranchID " &
                         " END "


        cmd.Parameters.AddWithValue("@User_ID", User_ID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If

        End Try
    End Function


#End Region

#Region "Select  User Permission"
    ''' <summary>
    ''' Returns the full user and permission columns for one user in a company and branch. This
    ''' includes the caption colours, PWDBtnSplit, PwdChangeQty, NoRePrintInvoices and AllowTaxFree.
    ''' The table is empty when the user has no permission row in that branch. There is no Try, so
    ''' errors reach the caller.
    ''' </summary>
    Public Shared Function SelectUserPermissionInformations_ByID(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim returnValue As New DataSet
        Dim reader As New SqlClient.SqlDataAdapter()

        cmd.Connection = sqlConnection1
        ' Unlike the sign-in queries, NoRePrintInvoices is read without ISNULL here, so a NULL
        ' comes back as DBNull.
        cmd.CommandText = " SELECT     UserPremissions.StaffMeals_Password, UserPremissions.Sample_Password, UserPremissions.ReturnProduct_Password,AllowChangeSalePrice,PasswordChangeSalePrice, " &
              "  UserPremissions.DeleteItemOfGrid_Password, UserPremissions.OpenCash_Password, UserPremissions.Wasted_Password, UserPremissions.MaxDiscoun_Per,  " &
              "     UserPremissions.AllowOpenCash, UserPremissions.AllowStaffOperation, UserPremissions.AllowSampleOperation, UserPremissions.AllowReturnProductOperation,  " &
              "     UserPremissions.AllowWastedOperation, UserPremissions.AllowDiscounOperation, Users.User_Login_Name, Users.User_Pw, Users.User_Full_Name,EndShift, " &
              "     Users.User_Group_No, Users.User_Status, Users.Language_ID, Users.Phone_No, Users.Email_Address, Users.Address, Users.User_Birthdate, Users.Hired_Date,  " &
              "     Users.img_Path, Users.Users_ID, UserPremissions.PrintInvoice, UserPremissions.AllowPrintInvoice, UserPremissions.AllowPremissionsEdit,  " &
              "     UserPremissions.AllowPremissionDelete, UserPremissions.AllowPremissionAdd, UserPremissions.ReceiptVouchaers, ChangeTotal, " &
              " UserPremissions.AllowReceiptVouchaers,UserPremissions.PWAddNewItem,UserPremissions.AllowAddNewItem,UserPremissions.PrintProforma,UserPremissions.AllowPrintProforma ,UserPremissions.ChangePrice ,UserPremissions.AllowChangePrice ,UserPremissions.AllowEDitPriceCustomer,PrintGiftVoucher,OnlyReturnProcess,AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode,ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty,UserPremissions.Gifts,UserPremissions.Gifts_Valus,UserPremissions.ReceivablesSales,UserPremissions.ShowStoreSale ,UserPremissions.ShowProducts,UserPremissions.CaptenBackgroundHoldColor,UserPremissions.CaptenNameHoldColor,UserPremissions.PWDBtnSplit, UserPremissions.PasswordChangeSalePrice,PwdChangeQty,NoRePrintInvoices  " &
              " , UserPremissions.AllowTaxFree " &
              " FROM UserPremissions INNER JOIN      " &
               "  Users ON UserPremissions.User_ID = Users.Users_ID  and Users.CompID = UserPremissions.CompID and Users.BranchID = UserPremissions.BranchID  " &
              " WHERE (UserPremissions.User_ID = @Users_ID) and Users.CompID=@CompID and (Users.BranchID=@BranchID   ) "

        cmd.Parameters.AddWithValue("@Users_ID", UserID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        reader.SelectCommand = cmd
        reader.Fill(returnValue)

        Return returnValue
    End Function
#End Region

#Region "Select All User Permission"
    ''' <summary>
    ''' Returns the user and permission columns for every User_Group_No 1 user in a company and
    ''' branch. Compared with SelectUserPermissionInformations_ByID, it has no PwdChangeQty,
    ''' NoRePrintInvoices or AllowTaxFree. There is no Try, so errors reach the caller.
    ''' </summary>
    Public Shared Function SelectUserPermission(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim returnValue As New DataSet
        Dim reader As New SqlClient.SqlDataAdapter()

        cmd.Connection = sqlConnection1
        cmd.CommandText = " SELECT     UserPremissions.StaffMeals_Password, UserPremissions.Sample_Password, UserPremissions.ReturnProduct_Password,AllowChangeSalePrice,PasswordChangeSalePrice, " &
              "  UserPremissions.DeleteItemOfGrid_Password, UserPremissions.OpenCash_Password, UserPremissions.Wasted_Password, UserPremissions.MaxDiscoun_Per,  " &
              "     UserPremissions.AllowOpenCash, UserPremissions.AllowStaffOperation, UserPremissions.AllowSampleOperation, UserPremissions.AllowReturnProductOperation,  " &
              "     UserPremissions.AllowWastedOperation, UserPremissions.AllowDiscounOperation, Users.User_Login_Name, Users.User_Pw, Users.User_Full_Name,EndShift, " &
              "     Users.User_Group_No, Users.User_Status, Users.Language_ID, Users.Phone_No, Users.Email_Address, Users.Address, Users.User_Birthdate, Users.Hired_Date,  " &
              "     Users.img_Path, Users.Users_ID, UserPremissions.PrintInvoice, UserPremissions.AllowPrintInvoice, UserPremissions.AllowPremissionsEdit,  " &
              "     UserPremissions.AllowPremissionDelete, UserPremissions.AllowPremissionAdd, UserPremissions.ReceiptVouchaers, ChangeTotal, " &
              " UserPremissions.AllowReceiptVouchaers,UserPremissions.PWAddNewItem,UserPremissions.AllowAddNewItem,UserPremissions.PrintProforma,UserPremissions.AllowPrintProforma ,UserPremissions.ChangePrice ,UserPremissions.AllowChangePrice ,UserPremissions.AllowEDitPriceCustomer,PrintGiftVoucher,OnlyReturnProcess,AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode,ExitFromSalesScreen,GetBackup,PasswordDeleteItems,OperSalesReport,ChangePermitions,AllowManufacturingQty,UserPremissions.Gifts,UserPremissions.Gifts_Valus,UserPremissions.ReceivablesSales,UserPremissions.ShowStoreSale ,UserPremissions.ShowProducts,UserPremissions.CaptenBackgroundHoldColor,UserPremissions.CaptenNameHoldColor,UserPremissions.PWDBtnSplit, UserPremissions.PasswordChangeSalePrice  " &
              "   FROM         UserPremissions INNER JOIN      " &
              " Users ON UserPremissions.User_ID = Users.Users_ID and Users.CompID = UserPremissions.CompID and Users.BranchID = UserPremissions.BranchID  WHERE     (Users.User_Group_No =1)   and Users.CompID=@CompID and Users.BranchID=@BranchID"

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        reader.SelectCommand = cmd
        reader.Fill(returnValue)

        Return returnValue
    End Function
#End Region

#Region "Select Top 1 Casheir"
    ''' <summary>
    ''' Returns the whole permission row of one User_Group_No 2 user in a company and branch. TOP
    ''' (1) has no ORDER BY, so when several such users exist, which row comes back is not fixed.
    ''' The table is empty when no group-2 user of the branch has a permission row.
    ''' </summary>
    Public Shared Function SelectTop1Casheir(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim returnValue As New DataTable
        Dim reader As New SqlClient.SqlDataAdapter()

        cmd.Connection = sqlConnection1
        ' UserPremissions.* returns every permission column in table order, so readers should
        ' address columns by name.
        cmd.CommandText = " SELECT TOP(1)UserPremissions.* FROM UserPremissions INNER JOIN Users ON UserPremissions.User_ID = Users.Users_ID and Users.CompID = UserPremissions.CompID and Users.BranchID = UserPremissions.BranchID WHERE (Users.User_Group_No = 2) and  (Users.CompID=@CompID and Users.BranchID=@BranchID) "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        reader.SelectCommand = cmd
        reader.Fill(returnValue)

        Return returnValue
    End Function
#End Region

#Region "Select wont billing Users"
    ''' <summary>
    ''' Returns every Users column for the users of a company and branch whose EndShift is 1. The
    ''' table is empty when there are none.
    ''' </summary>
    Public Shared Function SelectNightShift(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim returnValue As New DataTable
        Dim reader As New SqlClient.SqlDataAdapter()

        cmd.Connection = sqlConnection1
        cmd.CommandText = " SELECT * FROM Users WHERE (Users.EndShift = 1) and CompID=@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        reader.SelectCommand = cmd
        reader.Fill(returnValue)

        Return returnValue
    End Function
#End Region

#Region "Get If Manufacturing quantity permission"
    ''' <summary>
    ''' Returns one row for each permission row in the company and branch that has
    ''' AllowManufacturingQty = 1. Every row holds the same value 1, so only the row count carries
    ''' information: zero rows means nobody there has the flag.
    ''' </summary>
    Public Shared Function GetIfUserAllowManufacturingQtyPermission(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim returnValue As New DataTable
        Dim reader As New SqlClient.SqlDataAdapter()

        cmd.Connection = sqlConnection1
        cmd.CommandText = " SELECT AllowManufacturingQty FROM UserPremissions WHERE (AllowManufacturingQty = 1) and CompID=@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        reader.SelectCommand = cmd
        reader.Fill(returnValue)

        Return returnValue
    End Function
#End Region

#Region " Function To Add User Permissions  "

    ''' <summary>
    ''' Gives UserID a permission row copied from another user of the same group in the same company
    ''' and branch. It works like InsertPermisionsUser, but the explicit column list means the
    ''' table's column order does not matter. TOP 1 without ORDER BY takes whichever peer row the
    ''' server returns first. The Users row for UserID must already exist, because its group is read
    ''' from Users. Errors are swallowed, and nothing is returned.
    ''' </summary>
    Public Shared Function InsertUserPremissionFromAnotherUser(
                             ByVal UserID As Integer,
                             ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = sqlConnection1
        cmd.CommandText = "INSERT INTO UserPremissions
([User_ID], [StaffMeals_Password], [Sample_Password], [ReturnProduct_Password], [DeleteItemOfGrid_Password], [OpenCash_Password], [Wasted_Password], [MaxDiscoun_Per], [AllowOpenCash], [AllowStaffOperation], [AllowSampleOperation], [AllowReturnProductOperation], [AllowWastedOperation], [AllowDiscounOperation], [PrintInvoice], [AllowPrintInvoice], [AllowPremissionsEdit], [AllowPremissionDelete], [AllowPremissionAdd], [ReceiptVouchaers], [AllowReceiptVouchaers], [PWAddNewItem], [AllowAddNewItem], [PrintProforma], [AllowPrintProforma], [ChangePrice], [AllowChangePrice], [AllowEDitPriceCustomer], [AllowChangeSalePrice], [PasswordChangeSalePrice], [ChangeTotal], [PrintGiftVoucher], [OnlyReturnProcess], [AddIssues], [AddPurchases], [AddReceipts], [AddReturnPurchases], [AddTransfer], [PrintBarcode], [ExitFromSalesScreen], [GetBackup], [PasswordDeleteItems], [OperSalesReport], [ChangePermitions], [AllowManufacturingQty], [Gifts], [Gifts_Valus], [ReceivablesSales], [ShowStoreSale], [ShowProducts], [CaptenBackgroundHoldColor], [CaptenNameHoldColor], [PWDBtnSplit], [PwdChangeQty], [NoRePrintInvoices], [CompID], [BranchID], [AllowTaxFree])
SELECT TOP 1 @UserID, [StaffMeals_Password], [Sample_Password], [ReturnProduct_Password], [DeleteItemOfGrid_Password], [OpenCash_Password], [Wasted_Password], [MaxDiscoun_Per], [AllowOpenCash], [AllowStaffOperation], [AllowSampleOperation], [AllowReturnProductOperation], [AllowWastedOperation], [AllowDiscounOperation], [PrintInvoice], [AllowPrintInvoice], [AllowPremissionsEdit], [AllowPremissionDelete], [AllowPremissionAdd], [ReceiptVouchaers], [AllowReceiptVouchaers], [PWAddNewItem], [AllowAddNewItem], [PrintProforma], [AllowPrintProforma], [ChangePrice], [AllowChangePrice], [AllowEDitPriceCustomer], [AllowChangeSalePrice], [PasswordChangeSalePrice], [ChangeTotal], [PrintGiftVoucher], [OnlyReturnProcess], [AddIssues], [AddPurchases], [AddReceipts], [AddReturnPurchases], [AddTransfer], [PrintBarcode], [ExitFromSalesScreen], [GetBackup], [PasswordDeleteItems], [OperSalesReport], [ChangePermitions], [AllowManufacturingQty], [Gifts], [Gifts_Valus], [ReceivablesSales], [ShowStoreSale], [ShowProducts], [CaptenBackgroundHoldColor], [CaptenNameHoldColor], [PWDBtnSplit], [PwdChangeQty], [NoRePrintInvoices], @CompID, @BranchID, [AllowTaxFree]
FROM Users INNER JOIN UserPremissions ON UserPremissions.[User_ID] = Users.[Users_ID] AND Users.BranchID = UserPremissions.BranchID AND Users.CompID = UserPremissions.CompID
WHERE User_Group_No = (SELECT TOP 1 User_Group_No FROM Users WHERE Users_ID = @UserID AND CompID = @CompID AND BranchID = @BranchID) AND Users.Users_ID <> @UserID AND Users.BranchID = @BranchID AND Users.CompID = @CompID
"

        Try
            sqlConnection1.Open()
            ' Adding parameters after Open works because they are read only when ExecuteNonQuery
            ' runs.
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If

        End Try
    End Function

#End Region


#Region "SelectUserInformations fOR ALL BY Password"
    ''' <summary>
    ''' Returns the users of a company and branch whose stored User_Pw equals UserPassword exactly.
    ''' Several users who share a password all come back. The first table of the DataSet is
    ''' returned; the result is Nothing on error.
    ''' </summary>
    Public Shared Function SelectUserInformations_ByPassword(ByVal UserPassword As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()

            cmd.Connection = sqlConnection1
            cmd.CommandText = "Select Users_ID, User_Login_Name, User_Full_Name, User_Pw, User_Group_No, User_Status, Language_ID, Phone_No, Email_Address, Address, User_Birthdate, Hired_Date, img_Path,EndShift  From Users Where (User_Pw = @User_Pw) and CompID=@CompID and BranchID=@BranchID "
            cmd.Parameters.AddWithValue("@User_Pw", UserPassword)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            reader.SelectCommand = cmd
            reader.Fill(returnValue)
            ' Fill creates this table even when no row matches, so Tables(0) exists whenever no
            ' exception occurred.
            Return returnValue.Tables(0)
        Catch ex As Exception
        End Try
    End Function
#End Region
    'Delivery 
    Public Shared Function delveryAllUser(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        ' Builds a driver pick list for a company and branch: a placeholder row with Users_ID -1
        ' and name 'NODriver', followed by every user whose Phone_No is 'w' or 'd'. There is no
        ' Try, so errors reach the caller.
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim returnValue As New DataSet
        Dim reader As New SqlClient.SqlDataAdapter()

        cmd.Connection = sqlConnection1
        ' The placeholder comes from a SELECT over Users limited to Users_ID 4. It appears once
        ' when that user exists in the company and branch, and not at all otherwise. UNION ALL
        ' keeps every row, and the column names come from the first SELECT. For example, with user
        ' 4 present and two 'd' users, three rows come back, the first being -1/NODriver.
        cmd.CommandText = "select -1 as Users_ID , 'NODriver' as User_Full_Name from users where Users_ID = 4  and CompID=@CompID and BranchID=@BranchID union all  " &
                          "select Users_ID, User_Full_Name from users where (Phone_No='w' or Phone_No='d') and CompID=@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        reader.SelectCommand = cmd
        reader.Fill(returnValue)
        Return returnValue

    End Function

#Region "SelectUserInformations_S "

    ''' <summary>
    ''' Returns FTPAddress, FTPTime, FTPUserName and FTPPWD from every FTP row, with no company or
    ''' branch filter. Nothing on error.
    ''' </summary>
    Public Shared Function SelectFTPInfo() As DataTable
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataTable
            Dim reader As New SqlClient.SqlDataAdapter()

            cmd.Connection = sqlConnection1
            cmd.CommandText = " SELECT " &
                              "  FTPAddress, FTPTime,FTPUserName, FTPPWD " &
                              " FROM  " &
                              " FTP "
            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        End Try
    End Function

#End Region

#Region "SelectUserInformations fOR ALL BY Password"
    ''' <summary>
    ''' Returns the users of a company and branch whose password equals UserPassword and whose
    ''' permission row has AllowOpenCash = 1. An empty table means no such user. Nothing on error.
    ''' </summary>
    Public Shared Function SelectUserAllowOpenCash_ByPassword(ByVal UserPassword As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()

            cmd.Connection = sqlConnection1
            ' The join matches on user, company and branch, so only the permission row of the same
            ' branch decides AllowOpenCash.
            cmd.CommandText = "Select Users_ID, User_Login_Name, User_Full_Name, User_Pw, User_Group_No, User_Status, Language_ID, Phone_No, Email_Address, Address, User_Birthdate, Hired_Date, img_Path,EndShift  From Users INNER JOIN UserPremissions ON UserPremissions.User_ID = Users.Users_ID and UserPremissions.CompID = Users.CompID and UserPremissions.BranchID = Users.BranchID Where Users.User_Pw = @User_Pw and UserPremissions.AllowOpenCash = 1  and Users.CompID=@CompID and Users.BranchID=@BranchID"
            cmd.Parameters.AddWithValue("@User_Pw", UserPassword)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            reader.SelectCommand = cmd
            reader.Fill(returnValue)
            Return returnValue.Tables(0)
        Catch ex As Exception
        End Try
    End Function
#End Region

#Region "Select User Password"
    ''' <summary>
    ''' Returns a user's stored password only when KeyDownTxt equals one of two fixed strings; any
    ''' other KeyDownTxt returns "". User_Group_No 6 users match in any branch of the company. A
    ''' stored value of exactly "1" is returned as it is; any other value is passed through Decrypt
    ''' first.
    ''' </summary>
    Public Shared Function SelectUserPassword(ByVal UserID As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal KeyDownTxt As String) As String

        If KeyDownTxt = "MASTER" Or KeyDownTxt = "ةشسفثق" Then
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlDataAdapter()

            cmd.Connection = sqlConnection1
            ' UserID is a String here; AddWithValue sends it as text, and SQL Server converts it
            ' when comparing with Users_ID.
            cmd.CommandText = "Select  User_Pw From Users Where Users_ID = @UserID  and CompID=@CompID and (BranchID=@BranchID or User_Group_No = 6 ) "
            cmd.Parameters.AddWithValue("@UserID", UserID)
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            reader.SelectCommand = cmd
            reader.Fill(returnValue)
            ' When no row matches, control goes to the Else branch and the function ends without a
            ' Return, so the caller receives Nothing rather than "".
            If returnValue.Tables(0).Rows.Count > 0 Then
                If returnValue.Tables(0).Rows(0)("User_Pw").ToString <> "1" Then
                    Return Decrypt(returnValue.Tables(0).Rows(0)("User_Pw").ToString)
                Else
                    Return returnValue.Tables(0).Rows(0)("User_Pw").ToString
                End If
            Else
                Try
                    sqlConnection1.Open()
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                Finally
                    If sqlConnection1.State = ConnectionState.Open Then
                        sqlConnection1.Close()
                    End If

                End Try
            End If

        Else
            Return ""
        End If
    End Function
#End Region
#Region "Change Lang"
    ''' <summary>
    ''' Sets Language_ID for every user of a company and branch. Returns True when the update runs
    ''' without error. On an exception the empty Catch leaves the result at the Boolean default,
    ''' False.
    ''' </summary>
    Public Shared Function ChangLangAllUser(ByVal LangID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean

        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim rowsAffected As Integer
        cmd.Connection = sqlConnection1
        cmd.CommandText = "update Users set Language_ID=@LangID  where CompID=@CompID and BranchID=@BranchID"
        cmd.Parameters.AddWithValue("@LangID", LangID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()
            ' Assigning to the function name sets the return value without leaving; the Finally
            ' still closes the connection before the caller receives True.
            ChangLangAllUser = True
        Catch ex As Exception
        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
    End Function

#End Region
#Region "Change CUstomerStatus"

    ''' <summary>
    ''' Returns the ID of each Language row with InterfaceLanguage = 1 in a company and branch, as a
    ''' DataTable. Nothing on error. The overload with four untyped arguments writes status
    ''' descriptions instead.
    ''' </summary>
    Public Shared Function ChangeCust_Status(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataTable
            Dim reader As New SqlClient.SqlDataAdapter()

            cmd.Connection = sqlConnection1
            cmd.CommandText = " select ID from Language where InterfaceLanguage=1  and CompID=@CompID and BranchID=@BranchID "

            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)

            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sets the descriptions of CustGrp_Status_ID 1 to Available and of CustGrp_Status_ID 2 to
    ''' Suspend, for a company and branch. Returns True on success. On an exception the Catch does
    ''' not return, so the function ends with the Boolean default, False. The arguments are untyped,
    ''' so AddWithValue infers each SQL type from the runtime value.
    ''' </summary>
    Public Shared Function ChangeCust_Status(ByVal Available, ByVal Suspend, ByVal CompID, ByVal BranchID) As Boolean
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim rowsAffected As Boolean = False
        Dim reader As New SqlClient.SqlDataAdapter()

        cmd.Connection = sqlConnection1
        ' The two UPDATE statements run as a single batch and share @CompID and @BranchID; each
        ' one changes only its own status ID.
        cmd.CommandText = "update CustomersGroups_Status set CustGrp_Status_Desc=@Available  where CustGrp_Status_ID=1 and CompID=@CompID and BranchID=@BranchID " & _
                          " update CustomersGroups_Status set CustGrp_Status_Desc=@Suspend  where CustGrp_Status_ID=2  and CompID=@CompID and BranchID=@BranchID "

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Available", Available)
        cmd.Parameters.AddWithValue("@Suspend", Suspend)

        reader.SelectCommand = cmd
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()
            rowsAffected = True
            Return rowsAffected
        Catch ex As Exception
            rowsAffected = False
        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
    End Function

#End Region



    ''' <summary>
    ''' Sets User_Status for one user in a company and branch. Returns False only when an exception
    ''' occurs; a key that matches no row still returns True.
    ''' </summary>
    Public Shared Function UpdateUserStaus(ByVal UserStatus As Integer, ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim DidItWork As Boolean = True

        cmd.Connection = sqlConnection1
        cmd.CommandText = "Update Users set  User_Status = @UserStatus  Where Users_ID = @UserID and CompID=@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@UserStatus", UserStatus)
        cmd.Parameters.AddWithValue("@UserID", UserID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            DidItWork = False

        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
        Return DidItWork
    End Function
    ''' <summary>
    ''' Returns every column of every user in a company and branch, active or not. BranchNo -1 is
    ''' compared literally here, not used as a wildcard. Nothing on error.
    ''' </summary>
    Public Shared Function SelecAlltUses(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet


        Try
            Dim sqlConnection1 As New SqlConnection(ConStr)
            Dim cmd As New SqlClient.SqlCommand
            Dim returnValue As New DataSet
            Dim reader As New SqlClient.SqlDataAdapter()

            Dim SQL As String = ""
            cmd.Connection = sqlConnection1
            SQL = " SELECT " & _
                    "  * " & _
                    " FROM  " & _
                    " Users " & _
                    " WHERE (Users.CompID =@CompID And Users.BranchID=@BranchID)  "
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchNo)
            cmd.CommandText = SQL
            reader.SelectCommand = cmd
            reader.Fill(returnValue)

            Return returnValue
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Replaces one user's User_Pw with UserPWD exactly as passed. SelectUserPassword runs any
    ''' stored value other than "1" through Decrypt, so callers must store passwords in the form
    ''' Decrypt expects. Returns 1 on success and 0 on an exception; a key that matches no row still
    ''' returns 1.
    ''' </summary>
    Public Shared Function UpdateUserPwd(ByVal UserPWD As String, ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer


        Dim sqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim DidItWork As Integer = 1

        cmd.Connection = sqlConnection1
        cmd.CommandText = "Update Users " & _
                          " Set  " & _
                          " User_Pw = @UserPw " & _
                          " Where Users_ID = @UserID and CompID=@CompID and BranchID=@BranchID "

        cmd.Parameters.AddWithValue("@UserID", UserID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@UserPw", UserPWD)
        Try
            sqlConnection1.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            DidItWork = 0

        Finally
            If sqlConnection1.State = ConnectionState.Open Then
                sqlConnection1.Close()
            End If
        End Try
        Return DidItWork
    End Function
    ''' <summary>
    ''' Returns the User_Group_No of the first user with this login name in a company and branch, or
    ''' 0. For example, a login stored with group 6 returns 6. An unknown login makes Rows(0) throw;
    ''' the message goes to Debug output and the default 0 is returned.
    ''' </summary>
    Public Shared Function IsUserManager(ByVal UserName As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim Cmd As New SqlCommand
        Dim Adap As New SqlDataAdapter
        Dim Con As New SqlConnection(ConStr)
        Dim DT As New DataTable
        Dim UserGroupNo As Integer = 0
        Try
            Cmd.Connection = Con
            Cmd.CommandText = "SELECT User_Group_No FROM Users WHERE User_Login_Name = @UserName AND CompID=@CompID and BranchID=@BranchID "

            Cmd.Parameters.AddWithValue("@UserName", UserName)
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            ' Opening before Fill makes the adapter leave the connection open, which is why the
            ' Finally must close it. Close on a connection that never opened does nothing.
            Con.Open()
            Adap.SelectCommand = Cmd
            Adap.Fill(DT)
            ' A NULL group number also throws in this conversion and ends in the 0 result.
            UserGroupNo = DT.Rows(0)("User_Group_No")
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            Con.Close()
        End Try

        Return UserGroupNo
    End Function


End Class
