' Reads and writes branch records in the Branchs table through ADO.NET, and copies, deletes,
' creates and links branch databases on SQL Server. Every member is Shared and each call opens its
' own SqlConnection, mostly from ConStr(False) or ConStr(True), while a few take a caller's
' connection string or build one from a server name and password, so no connection or transaction
' spans two calls. Most writers report success as 1 or 0 (or True/False) and swallow the
' exception, while several readers let errors from Fill reach the caller. Branch rows are keyed by
' BranchNo together with CompID, so nearly every query filters on both. GetAll_BranchsInformations
' first calls CheckUserSupperAdmin to choose its query.
Imports POSBuissnes
Imports System.Data.SqlClient
Public Class BranchsData
    ''' <summary>
    ''' The head office's server: the appSettings key "HeadOffice" of the program's .config file, this
    ''' machine when the key is not set.
    ''' </summary>
    Public Shared ReadOnly HeadOffice As String = If(Configuration.ConfigurationManager.AppSettings("HeadOffice"), "127.0.0.1")
    ''' <summary>
    ''' Composed once, when the class is first used, from HeadOffice; it targets the reef catalog
    ''' with a 45-second connect timeout. Being a writable Shared field, any code may replace it for
    ''' all later readers.
    ''' </summary>
    Public Shared ServerConectionString As String = "Data Source=" & HeadOffice & " ;User Id=sa;Password=YOUR_PASSWORD_HERE;Connect Timeout=45;Initial Catalog=reef;"


    ''' <summary>
    ''' Inserts one Branchs row and always sets LocalBranch to 1. No return type is declared, so the
    ''' result is an Object holding 1 after the insert, or 0 when opening or executing throws; the
    ''' exception itself is discarded, so callers can only test for 0.
    ''' </summary>
    Public Shared Function AddBranchs(ByVal BranchNo As String, ByVal BranchNameAr As String, ByVal BranchNameEn As String, ByVal BranchType As Integer, ByVal PurchasesStore As Integer, ByVal SalesStore As Integer, ByVal AdmainPoint As Integer, ByVal AlterNativePoint As Integer, ByVal CompNote As String, ByVal BranchNote As String, ByVal IPAdress As String, ByVal DBName As String, ByVal Pass As String, ByVal CompID As Int16)
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "INSERT INTO Branchs (BranchNo, BranchNameAr, BranchNameEn, BranchType, PurchasesStore, SalesStore,AdmainPoint,AlterNativePoint,CompNote,BranchNote,IPAdress,DBName,Pass,CompID,LocalBranch) VALUES (@BranchNo, @BranchNameAr, @BranchNameEn, @BranchType, @PurchasesStore, @SalesStore,@AdmainPoint,@AlterNativePoint,@CompNote,@BranchNote,@IPAdress,@DBName,@Pass,@CompID,1)"

        ' AddWithValue infers each SQL type from the .NET value; a Nothing string leaves its
        ' parameter without a value, so the command fails and the method returns 0.
        DBOCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        DBOCommand.Parameters.AddWithValue("@BranchNameAr", BranchNameAr)
        DBOCommand.Parameters.AddWithValue("@BranchNameEn", BranchNameEn)
        DBOCommand.Parameters.AddWithValue("@BranchType", BranchType)
        DBOCommand.Parameters.AddWithValue("@PurchasesStore", PurchasesStore)
        DBOCommand.Parameters.AddWithValue("@SalesStore", SalesStore)
        DBOCommand.Parameters.AddWithValue("@AdmainPoint", AdmainPoint)
        DBOCommand.Parameters.AddWithValue("@AlterNativePoint", AlterNativePoint)

        DBOCommand.Parameters.AddWithValue("@CompNote", CompNote)
        DBOCommand.Parameters.AddWithValue("@BranchNote", BranchNote)
        DBOCommand.Parameters.AddWithValue("@IPAdress", IPAdress)
        DBOCommand.Parameters.AddWithValue("@DBName", DBName)
        DBOCommand.Parameters.AddWithValue("@Pass", Pass)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)

        Try
            DBOObject.Open()
            DBOCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            ' Finally runs after the Return value is chosen, so the connection is closed on both
            ' paths; the State test skips Close when Open itself failed.
            If DBOObject.State = ConnectionState.Open Then DBOObject.Close()
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every column of the row matched by BranchNo and CompID, which act only as the key
    ''' and are never changed, and resets LocalBranch to 1. The row count is ignored, so a key that
    ''' matches no row still yields 1.
    ''' </summary>
    Public Shared Function UpdateBranchs(ByVal BranchNo As String, ByVal BranchNameAr As String, ByVal BranchNameEn As String, ByVal BranchType As Integer, ByVal PurchasesStore As Integer, ByVal SalesStore As Integer, ByVal AdmainPoint As Integer, ByVal AlterNativePoint As Integer, ByVal CompNote As String, ByVal BranchNote As String, ByVal IPAdress As String, ByVal DBName As String, ByVal Pass As String, ByVal CompID As Int16)
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "UPDATE Branchs Set BranchNameAr=@BranchNameAr, BranchNameEn =@BranchNameEn, BranchType =@BranchType, PurchasesStore =@PurchasesStore, SalesStore =@SalesStore, AdmainPoint = @AdmainPoint, AlterNativePoint = @AlterNativePoint , CompNote =@CompNote, BranchNote =@BranchNote , IPAdress =@IPAdress, DBName =@DBName, Pass =@Pass,LocalBranch=1 WHERE BranchNo = @BranchNo and  CompID = @CompID"

        DBOCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        DBOCommand.Parameters.AddWithValue("@BranchNameAr", BranchNameAr)
        DBOCommand.Parameters.AddWithValue("@BranchNameEn", BranchNameEn)
        DBOCommand.Parameters.AddWithValue("@BranchType", BranchType)
        DBOCommand.Parameters.AddWithValue("@PurchasesStore", PurchasesStore)
        DBOCommand.Parameters.AddWithValue("@SalesStore", SalesStore)
        DBOCommand.Parameters.AddWithValue("@AdmainPoint", AdmainPoint)
        DBOCommand.Parameters.AddWithValue("@AlterNativePoint", AlterNativePoint)

        DBOCommand.Parameters.AddWithValue("@CompNote", CompNote)
        DBOCommand.Parameters.AddWithValue("@BranchNote", BranchNote)
        DBOCommand.Parameters.AddWithValue("@IPAdress", IPAdress)
        DBOCommand.Parameters.AddWithValue("@DBName", DBName)
        DBOCommand.Parameters.AddWithValue("@Pass", Pass)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)

        Try
            DBOObject.Open()
            DBOCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If DBOObject.State = ConnectionState.Open Then DBOObject.Close()
        End Try
    End Function
    ''' <summary>
    ''' Removes only the Branchs row for the pair, whereas DeleteBranch_AllData runs a stored
    ''' procedure. It returns 1 even when no row matched, or 0 on any exception.
    ''' </summary>
    Public Shared Function DeleteBranchs(ByVal BranchNo As Integer, ByVal CompID As Integer) As Integer
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "DELETE Branchs WHERE BranchNo = @BranchNo and CompID=@CompID"

        DBOCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)

        Try
            DBOObject.Open()
            DBOCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If DBOObject.State = ConnectionState.Open Then DBOObject.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns all of the company's branches when AllBranch is True, otherwise only those whose
    ''' IsConnected equals 'True'. Fill opens and closes the closed connection itself. Any exception
    ''' ends in the empty Catch and the function falls off its end, returning Nothing rather than an
    ''' empty table.
    ''' </summary>
    Public Shared Function GetAll_BranchsInformationsBranches(ByVal CompID As Int32, Optional AllBranch As Boolean = False) As DataTable
        Try
            Dim DBOObject As New SqlConnection(ConStr(False))
            Dim DBOCommand As New SqlCommand
            Dim DATA As New DataTable
            Dim DBODataAdapter As New SqlDataAdapter

            DBOCommand.Connection = DBOObject
            DBOCommand.CommandType = CommandType.Text
            If AllBranch = True Then
                DBOCommand.CommandText = "SELECT *  FROM Branchs where CompID=@CompID   "
            Else
                DBOCommand.CommandText = "SELECT * FROM Branchs where IsConnected = 'True'  and CompID=@CompID"
            End If
            DBOCommand.Parameters.AddWithValue("@CompID", CompID)
            DBODataAdapter.SelectCommand = DBOCommand
            DBODataAdapter.Fill(DATA)
            Return DATA
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' A company administrator, as decided by CheckUserSupperAdmin, gets every branch of the
    ''' company; anyone else gets only the rows the BranchID test allows. On any exception the
    ''' function returns Nothing.
    ''' </summary>
    Public Shared Function GetAll_BranchsInformations(ByVal CompID As Int32, ByVal BranchID As Int32, ByVal User_ID As Integer) As DataTable
        Try
            Dim DBOObject As New SqlConnection(ConStr(False))
            Dim DBOCommand As New SqlCommand
            Dim DATA As New DataTable
            Dim DBODataAdapter As New SqlDataAdapter

            DBOCommand.Connection = DBOObject
            DBOCommand.CommandType = CommandType.Text
            If CheckUserSupperAdmin(BranchID, CompID, User_ID) Then
                DBOCommand.CommandText = "SELECT * FROM Branchs where CompID=@CompID "
            Else
                ' For BranchID = -1 the term @BranchID = -1 is true on every row, so a
                ' non-administrator then also gets every branch; BranchID = 3 yields only BranchNo
                ' 3.
                DBOCommand.CommandText = "SELECT * FROM Branchs where CompID=@CompID and (BranchNo= @BranchID  or @BranchID  =-1)"
            End If

            ' @BranchID is added in both cases; the administrator query simply does not reference
            ' it.
            DBOCommand.Parameters.AddWithValue("@CompID", CompID)
            DBOCommand.Parameters.AddWithValue("@BranchID", BranchID)
            DBODataAdapter.SelectCommand = DBOCommand
            DBODataAdapter.Fill(DATA)
            Return DATA
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Reads the user's group number for the given company, branch and user id and reports whether
    ''' it equals UsersType.CompanyAdministrators (6). The user row must be stored under that same
    ''' BranchID. No row makes the function fall off its end with False, and Return Nothing in the
    ''' Catch also converts to False, so an error or a missing user looks like an ordinary user.
    ''' </summary>
    Public Shared Function CheckUserSupperAdmin(ByVal BranchID As Int32, ByVal CompID As Int32, ByVal User_ID As Integer) As Boolean
        Try
            Dim DBOObject As New SqlConnection(ConStr(False))
            Dim DBOCommand As New SqlCommand
            Dim DATA As New DataTable
            Dim DBODataAdapter As New SqlDataAdapter

            DBOCommand.Connection = DBOObject
            DBOCommand.CommandType = CommandType.Text
            DBOCommand.CommandText = "select User_Group_no from users where CompID = @CompID  and BranchID= @BranchID   and [Users_ID]  = @User_ID  "
            DBOCommand.Parameters.AddWithValue("@User_ID", User_ID)
            DBOCommand.Parameters.AddWithValue("@BranchID", BranchID)
            DBOCommand.Parameters.AddWithValue("@CompID", CompID)
            DBODataAdapter.SelectCommand = DBOCommand
            DBODataAdapter.Fill(DATA)
            If Not IsNothing(DATA) Then
                If DATA.Rows.Count > 0 Then
                    ' The late-bound comparison with a DBNull User_Group_no throws, and the Catch
                    ' turns that into False.
                    Return IIf(DATA.Rows(0)(0) = UsersType.CompanyAdministrators, True, False)
                End If
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the branch row for the pair, or an empty table when none matches; there is no Try,
    ''' so connection or SQL errors reach the caller.
    ''' </summary>
    Public Shared Function SelectBranchsInformations_ByID(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataTable
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "SELECT * FROM Branchs WHERE BranchNo = @BranchNo and CompID=@CompID"
        DBOCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)


        DBODataAdapter.SelectCommand = DBOCommand
        DBODataAdapter.Fill(DATA)
        Return DATA

    End Function
    ''' <summary>
    ''' Lists number and both names of the company's branches ordered by BranchNo, on ConStr(True).
    ''' Any failure is swallowed and the table is returned as it stands, without columns if the
    ''' failure came before Fill built them, so an error cannot be told from a company with no
    ''' branches.
    ''' </summary>
    Public Shared Function SelectAll_BranchsInformationsByCompID(ByVal compId As Integer) As DataTable
        Dim dt As New DataTable
        Try
            Using con As New SqlConnection(ConStr(True))
                Using cmd As New SqlCommand("SELECT BranchNo, BranchNameAr, BranchNameEn FROM dbo.Branchs WHERE CompID=@CompID ORDER BY BranchNo", con)
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.Add("@CompID", SqlDbType.Int).Value = compId
                    Using da As New SqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                End Using
            End Using
        Catch
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Runs CopyBranch_AllMastersAnd2Users_Safe and reads its outcome from the first row of the
    ''' first result set: Success must hold 1 for True, any other number gives False, and Msg is
    ''' passed back in outMsg. No row, or any exception including a missing Success or Msg column,
    ''' also gives False, with a fixed text or the exception message in outMsg.
    ''' </summary>
    Public Shared Function CopyBranch_AllMastersAndUsers_Safe(compId As Integer,
                                                         fromBranch As Integer,
                                                         toBranch As Integer,
                                                         ByRef outMsg As String) As Boolean
        outMsg = ""

        Try
            Using con As New SqlConnection(ConStr(True))
                Using cmd As New SqlCommand("CopyBranch_AllMastersAnd2Users_Safe", con)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 0 ' unlimited
                    cmd.Parameters.Add("@CompID", SqlDbType.Int).Value = compId
                    cmd.Parameters.Add("@FromBranch", SqlDbType.Int).Value = fromBranch
                    cmd.Parameters.Add("@ToBranch", SqlDbType.Int).Value = toBranch

                    con.Open()
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        If dr.Read() Then
                            ' Convert.ToInt32 throws on a DBNull Success, which lands in the
                            ' Catch, while Convert.ToString turns a DBNull Msg into an empty
                            ' string.
                            Dim ok As Boolean = (Convert.ToInt32(dr("Success")) = 1)
                            outMsg = Convert.ToString(dr("Msg"))
                            Return ok
                        Else
                            outMsg = "No result returned from procedure."
                            Return False
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
            outMsg = ex.Message
            Return False
        End Try
    End Function

    ' Calls the stored procedure to copy accounting chart from one branch to another
    Public Shared Function CopyBranch_Accounting(compID As Integer, fromBranch As Integer, toBranch As Integer, ByRef msg As String) As Boolean
        ' Sends the company as @CompanyID, unlike @CompID in the procedure call above, and keeps
        ' the default command timeout. Fill opens and closes the connection itself. The result is
        ' True whenever no exception occurs, so an outcome the procedure reports only in its Msg
        ' text still returns True; msg gets the first row's Msg, or "Done." when no rows come
        ' back.
        Try
            Using con As New SqlConnection(ConStr(True))
                Using cmd As New SqlCommand("CopyBranch_Accounting_Safe", con)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@CompanyID", compID)
                    cmd.Parameters.AddWithValue("@FromBranch", fromBranch)
                    cmd.Parameters.AddWithValue("@ToBranch", toBranch)

                    Using da As New SqlDataAdapter(cmd)
                        Dim dt As New DataTable
                        da.Fill(dt)
                        If dt.Rows.Count > 0 Then
                            ' A result without a Msg column throws here, giving False with the
                            ' exception text.
                            msg = dt.Rows(0)("Msg").ToString()
                        Else
                            msg = "Done."
                        End If
                    End Using
                End Using
            End Using
            Return True
        Catch ex As Exception
            msg = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs CopyBranch_AllMastersAndAccounts and ignores any rows it produces; True means only that
    ''' no exception occurred.
    ''' </summary>
    Public Shared Function CopyBranchAccounts(ByVal CompanyID As Integer, ByVal FromBranch As Integer, ByVal ToBranch As Integer) As Boolean
        Try
            Using con As New SqlConnection(ConStr(True))
                Using cmd As New SqlCommand("CopyBranch_AllMastersAndAccounts", con)
                    cmd.CommandType = CommandType.StoredProcedure

                    cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
                    cmd.Parameters.AddWithValue("@FromBranch", FromBranch)
                    cmd.Parameters.AddWithValue("@ToBranch", ToBranch)

                    con.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As Exception
            ' Unlike the other copy methods, which hand the message back, this one shows the error
            ' in a modal critical message box before returning False, so the call blocks until the
            ' box is dismissed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Copy Branch Error")
            Return False
        End Try
    End Function

    Public Shared Function DeleteBranch_AllData(ByVal BranchNo As Integer, ByVal CompID As Integer) As Integer
        Dim conBranchs As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand("dbo.DeleteBranchData_Safe", conBranchs)
        cmd.CommandType = CommandType.StoredProcedure

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchNo)

        Try
            conBranchs.Open()
            cmd.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If conBranchs.State = ConnectionState.Open Then
                conBranchs.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Proposes the next branch number for a company as one more than its largest BranchNo,
    ''' computed on the server and returned through an output parameter; nothing reserves that
    ''' number until a row using it is inserted.
    ''' </summary>
    Public Shared Function SelectLastSrl_Branchs(ByVal CompID As Integer) As Integer
        Dim Conns As New SqlConnection(ConStr(False))
        Dim CMD As New SqlCommand()

        Dim BranchNo As Integer

        CMD.Connection = Conns
        CMD.CommandType = CommandType.Text
        ' ISNULL covers a company with no branches: MAX gives NULL, so the result is 0 + 1 = 1;
        ' with branches 1, 2 and 7 it gives 8, since gaps are not reused.
        CMD.CommandText = "Select @BranchNo = ISNULL(Max(BranchNo),0) + 1 FROM Branchs where CompID=@CompID"
        ' The initial value is ignored once the parameter is switched to Output; passing an
        ' Integer types it as Int.
        CMD.Parameters.AddWithValue("@BranchNo", BranchNo)
        CMD.Parameters("@BranchNo").Direction = ParameterDirection.Output
        CMD.Parameters.AddWithValue("@CompID", CompID)

        Try
            Conns.Open()
            ' ExecuteScalar only runs the statement; its return is discarded and the number comes
            ' from the output parameter. On an exception the empty Catch lets the function end
            ' without a Return, giving 0.
            CMD.ExecuteScalar()
            BranchNo = CMD.Parameters("@BranchNo").Value
            Return BranchNo
        Catch ex As Exception
        Finally
            If (Conns.State = ConnectionState.Open) Then
                Conns.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Applies no sales-specific filter: it returns every Branchs row of the company, and errors
    ''' from Fill reach the caller.
    ''' </summary>
    Public Shared Function GetAll_SalesBranchsInformations(ByVal CompID As Integer) As DataTable
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "SELECT * FROM Branchs WHERE  CompID=@CompID "
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)
        DBODataAdapter.SelectCommand = DBOCommand
        DBODataAdapter.Fill(DATA)
        Return DATA
    End Function

    ''' <summary>
    ''' Pairs each branch with the Points_Informations row of its own AdmainPoint, matching both
    ''' BranchNo and point id, across every company since there is no CompID filter. The inner join
    ''' leaves out any branch whose AdmainPoint has no such row.
    ''' </summary>
    Public Shared Function GetBranchsInformationsToTransferPoint() As DataTable
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "SELECT Branchs.BranchNo, Branchs.BranchNameAr, Branchs.BranchNameEn, Branchs.AdmainPoint, Points_Informations.Point_AName, Points_Informations.Point_EName, Points_Informations.ComputerName, Points_Informations.InstanceName, Points_Informations.DataBaseName, Points_Informations.Password FROM Branchs INNER JOIN Points_Informations ON Branchs.BranchNo = Points_Informations.BranchNo AND Branchs.AdmainPoint = Points_Informations.Point_ID"
        DBODataAdapter.SelectCommand = DBOCommand
        DBODataAdapter.Fill(DATA)
        Return DATA
    End Function

    ''' <summary>
    ''' Same join limited to one company. SELECT * already returns every column of both tables, so
    ''' the listed columns come a second time and the adapter gives the repeated names a numeric
    ''' suffix.
    ''' </summary>
    Public Shared Function GetBranchsInformationsToTransferPoint(ByVal CompID As Integer) As DataTable
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "SELECT *,Branchs.BranchNo, Branchs.BranchNameAr, Branchs.BranchNameEn, Branchs.AdmainPoint, Points_Informations.Point_AName, Points_Informations.Point_EName, Points_Informations.ComputerName, Points_Informations.InstanceName, Points_Informations.DataBaseName, Points_Informations.Password FROM Branchs INNER JOIN Points_Informations ON Branchs.BranchNo = Points_Informations.BranchNo and Branchs.AdmainPoint = Points_Informations.Point_ID  where Branchs.CompID=@CompId "
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)
        DBODataAdapter.SelectCommand = DBOCommand
        DBODataAdapter.Fill(DATA)
        Return DATA
    End Function


    Public Shared Function GetBranchsInformationsToTransferPoint2(ByVal branch As Integer, ByVal CompID As Integer) As DataTable
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter


        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "SELECT Branchs.BranchNo, Branchs.BranchNameAr, Branchs.BranchNameEn, Branchs.AdmainPoint, Points_Informations.Point_AName, Points_Informations.Point_EName, Points_Informations.ComputerName, Points_Informations.InstanceName, Points_Informations.DataBaseName, Points_Informations.Password FROM Branchs INNER JOIN Points_Informations ON Branchs.BranchNo = Points_Informations.BranchNo AND Branchs.AdmainPoint = Points_Informations.Point_ID where Branchs.BranchNo = @branch and Branchs.CompID=@CompID "
        DBOCommand.Parameters.AddWithValue("@branch", branch)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)
        DBODataAdapter.SelectCommand = DBOCommand
        DBODataAdapter.Fill(DATA)
        Return DATA
    End Function
    ''' <summary>
    ''' Runs caller-supplied SQL text unchanged against the caller's connection string, with no
    ''' parameters and no error handling, and returns what the first result set holds; a statement
    ''' that yields no rows gives an empty table.
    ''' </summary>
    Public Shared Function DoQueryInBranch(ByVal CS As String, ByVal prvSTR As String) As DataTable
        Dim DBOObject As New SqlConnection(CS)
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter


        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = prvSTR

        DBODataAdapter.SelectCommand = DBOCommand
        DBODataAdapter.Fill(DATA)
        Return DATA
    End Function
    ''' <summary>
    ''' Narrows the same join to one branch of one company; a branch with no row for its AdmainPoint
    ''' gives an empty table.
    ''' </summary>
    Public Shared Function GetBranchsInformationsToTransferPoint(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataTable
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "SELECT Branchs.BranchNo, Branchs.BranchNameAr, Branchs.BranchNameEn, Branchs.AdmainPoint, Points_Informations.Point_AName, Points_Informations.Point_EName, Points_Informations.ComputerName, Points_Informations.InstanceName, Points_Informations.DataBaseName, Points_Informations.Password FROM Branchs INNER JOIN Points_Informations ON Branchs.BranchNo = Points_Informations.BranchNo AND Branchs.AdmainPoint = Points_Informations.Point_ID WHERE Branchs.BranchNo =@BranchNo and Branchs.CompID=@CompID "
        DBOCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)
        DBODataAdapter.SelectCommand = DBOCommand
        DBODataAdapter.Fill(DATA)
        Return DATA
    End Function


    ''' <summary>
    ''' Returns the branch's IPAdress and DBName with NULLs turned into empty strings, so callers
    ''' never see DBNull in these two columns. No return type is declared, so the DataTable comes
    ''' back as Object, and errors reach the caller.
    ''' </summary>
    Public Shared Function Get_IPAdressDbNameBranch(ByVal BranchId As Integer, ByVal CompID As Integer)
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = " select isnull(IPAdress,'') as IPAdress ,isnull(DBName,'') as DBName from Branchs where BranchNo=@BranchId and CompID=@CompID"
        DBOCommand.Parameters.AddWithValue("@BranchId", BranchId)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)

        DBODataAdapter.SelectCommand = DBOCommand
        DBODataAdapter.Fill(DATA)
        Return DATA

    End Function
    ''' <summary>
    ''' Same lookup limited by TOP(1), but any exception is swallowed and the table created before
    ''' the Try comes back empty, so a failure looks like an unknown branch.
    ''' </summary>
    Public Shared Function Get_IPAdressDbNameServer(ByVal BranchId As Integer, ByVal CompID As Integer)
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter

        Try
            DBOCommand.Connection = DBOObject
            DBOCommand.CommandType = CommandType.Text
            DBOCommand.CommandText = " Select top(1) isnull(IPAdress,'') as IPAdress ,isnull(DBName,'') as DBName from Branchs where BranchNo=@BranchId and CompID=@CompID"
            DBOCommand.Parameters.AddWithValue("@BranchId", BranchId)
            DBOCommand.Parameters.AddWithValue("@CompID", CompID)

            DBODataAdapter.SelectCommand = DBOCommand
            DBODataAdapter.Fill(DATA)
        Catch ex As Exception

        End Try

        Return DATA


    End Function
    Public Shared Function UpdateBranchsDB(ByVal DBName As String, ByVal ServerNm As String, ByVal CompID As Integer, ByVal BranchId As Integer) As Boolean
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand


        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "UPDATE Branchs SET DBName=@DBName, IPAdress=@ServerNm WHERE CompID=@CompID and BranchNo = ( select top(1) BranchNo from Branchs where BranchNo=@BranchId and CompID=@CompID )"

        DBOCommand.Parameters.AddWithValue("@DBName", DBName)
        DBOCommand.Parameters.AddWithValue("@ServerNm", ServerNm)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)
        DBOCommand.Parameters.AddWithValue("@BranchId", BranchId)

        Try
            DBOObject.Open()
            DBOCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If DBOObject.State = ConnectionState.Open Then DBOObject.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes to LogFile.txt in the current working directory only when that file already exists,
    ''' so a missing file means nothing is logged. The StreamWriter opens without append, so each
    ''' call replaces the file's contents with the latest message; IO errors are not caught.
    ''' </summary>
    Public Shared Sub WriteErrorMessag(ByVal ErrorMessage As String)
        Dim myStream As IO.StreamWriter


        Dim strFilePath As String
        strFilePath = System.IO.Directory.GetCurrentDirectory & "\LogFile.txt"
        If IO.File.Exists(strFilePath) Then
            myStream = New IO.StreamWriter(strFilePath)
            myStream.Write("////" & ErrorMessage & "    This error created on " & Date.Now & "  /// ")
            myStream.Close()

        End If
    End Sub

    ''' <summary>
    ''' Reads every branch of the company from the database named by the caller's connection string,
    ''' so the query can run against another server; on failure the function ends without a Return
    ''' and yields Nothing.
    ''' </summary>
    Public Shared Function GetAll_BranchsInfoFromServer(ByVal CompID As Int32, ByVal Cs As String) As DataTable
        Dim DBOObject As New SqlConnection(Cs)
        Dim DBOCommand As New SqlCommand
        Dim DATA As New DataTable
        Dim DBODataAdapter As New SqlDataAdapter

        DBOCommand.Connection = DBOObject
        Try
            DBOCommand.CommandType = CommandType.Text
            DBOCommand.CommandText = "SELECT * FROM Branchs where CompID=@CompID"
            DBOCommand.Parameters.AddWithValue("@CompID", CompID)
            DBODataAdapter.SelectCommand = DBOCommand
            DBODataAdapter.Fill(DATA)
            Return DATA
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Writes the same text into both CompNote and BranchNote of one branch. CompID and BranchID
    ''' arrive as strings and go to the server as string parameters, where they are compared with
    ''' the key columns.
    ''' </summary>
    Public Shared Function UpdateBranchsServer(ByVal ComNote As String, ByVal CompID As String, ByVal BranchID As String) As Boolean
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand


        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "UPDATE Branchs SET CompNote=@ComNote, BranchNote=@ComNote WHERE CompID =@CompID and  BranchNo=@BranchId"

        DBOCommand.Parameters.AddWithValue("@ComNote", ComNote)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)
        DBOCommand.Parameters.AddWithValue("@BranchId", BranchID)

        Try
            DBOObject.Open()
            DBOCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If DBOObject.State = ConnectionState.Open Then DBOObject.Close()
        End Try
    End Function
    ''' <summary>
    ''' Connects to the master catalog of ServerName as sa with ServerPWD and creates DBName.
    ''' Returns 1 on success, -1 for SqlException number 1801 and 0 for any other SqlException;
    ''' exceptions of other types, such as a malformed connection string, are not caught.
    ''' </summary>
    Public Shared Function CreateDB(ByVal ServerName As String, ByVal ServerPWD As String, ByVal DBName As String) As Integer
        Dim ConnString As String = "Data Source=" + ServerName + ";User Id=sa;Password=" + ServerPWD + ";Connect Timeout=45;Initial Catalog=master;"

        Dim OidDbID As Integer = 1
        Dim dbnamestr As String

        Dim DBOObject As New SqlConnection(ConnString)
        Dim DBOCommand As New SqlCommand

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        ' Doubling each ] keeps the name inside one bracketed identifier: a]b becomes [a]]b]. With
        ' no options the new database takes the server's default settings.
        DBOCommand.CommandText = " Create database [" & Replace(DBName, "]", "]]") & "]"


        Try
            DBOObject.Open()
            DBOCommand.ExecuteNonQuery()

            Return 1
        Catch dbEx As SqlException
            If dbEx.Number = 1801 Then
                Return -1
            Else
                Return 0
            End If
        Finally
            If DBOObject.State = ConnectionState.Open Then DBOObject.Close()
        End Try

    End Function
    ''' <summary>
    ''' Runs a script file against DBName batch by batch. Each batch gets a fresh connection, so a
    ''' failing batch is logged and the rest still run, and nothing is wrapped in a transaction:
    ''' batches that succeeded before a failure stay applied. Failures show only in output.log and
    ''' the debug output.
    ''' </summary>
    Public Shared Function ExecuteQuery(ByVal ServerName As String, ByVal ServerPWD As String, ByVal DBName As String, ByVal filePath As String) As Boolean
        Dim connectionString As String = "Data Source=" + ServerName + ";User Id=sa;Password=" + ServerPWD + ";Connect Timeout=45;Initial Catalog=" + DBName + ";"
        Dim success As Boolean = True ' Flag to indicate overall success

        Try
            Dim sqlScript As String = System.IO.File.ReadAllText(filePath)
            ' Splits on separator lines, each holding GO alone (case-sensitive), so a GO inside a
            ' name such as CATEGORY stays in its batch; empty pieces, such as the one after a
            ' trailing GO, are dropped.
            Dim batches As String() = System.Text.RegularExpressions.Regex.Split(sqlScript, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.Multiline).Where(Function(b) b.Trim() <> "").ToArray()

            Dim sucessCode As Boolean = False
            ' Create a StreamWriter for writing output to a log file
            Using outputWriter As New System.IO.StreamWriter("output.log")
                For Each batch As String In batches
                    ' Write each batch script to the output file
                    outputWriter.WriteLine("batch script: " & batch)
                    Try
                        Using connection As New SqlConnection(connectionString)
                            connection.Open()

                            Using command As New SqlCommand(batch, connection)
                                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                                ' The row count converts to Boolean: any nonzero count, including
                                ' the -1 that ExecuteNonQuery reports for statements such as
                                ' CREATE, becomes True, so only a batch that affected exactly 0
                                ' rows, such as an UPDATE matching nothing, is printed.
                                sucessCode = rowsAffected

                                Debug.Print(sucessCode)
                                If Not sucessCode Then
                                    Debug.Print(batch)
                                End If
                            End Using
                        End Using
                    Catch ex As Exception
                        outputWriter.WriteLine("Error executing batch: " & ex.Message)
                        Debug.Print(ex.Message)

                    End Try
                Next
            End Using
        Catch ex As Exception
            ' Reading the script or opening the log fails here, before any batch runs, and the
            ' message goes only to the debug output.
            Debug.Print(ex.Message)

        End Try

        Return success
    End Function

    ''' <summary>
    ''' Passes the database name, note, computer name and address to SP_InsertData on the
    ''' ConStr(False) database; 1 or 0 becomes True or False, and a failure's message goes to the
    ''' debug output.
    ''' </summary>
    Public Shared Function InsertData(ByVal DBName As String, ByVal CompNote As String, ByVal ComputerName As String, ByVal IPAdress As String) As Boolean
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand()

        Dim CompID As Int16 = 471
        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.StoredProcedure
        DBOCommand.CommandText = "SP_InsertData"
        DBOCommand.Parameters.AddWithValue("@DBName", DBName)
        DBOCommand.Parameters.AddWithValue("@ComputerName", ComputerName)
        DBOCommand.Parameters.AddWithValue("@CompNote", CompNote)
        DBOCommand.Parameters.AddWithValue("@IPAdress", IPAdress)
        Try
            DBOObject.Open()
            DBOCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return 0

        Finally
            If DBOObject.State = ConnectionState.Open Then DBOObject.Close()
        End Try
    End Function

    ''' <summary>
    ''' Updates the branch's address in the Branchs table of a remote server, then on that same
    ''' server registers NewPublicIP as a linked server with an sa login whose password is
    ''' PwdServer. Only the address update decides the result: if it throws, False. The registration
    ''' runs only after it succeeds, and any failure there, such as a linked server of that name
    ''' already existing, is swallowed with the result left True.
    ''' </summary>
    Public Shared Function UpdateBranchsIP(ByVal IPServer As String, ByVal DbNameServer As String, ByVal NewPublicIP As String, ByVal CompID As Integer, ByVal LocalBranchID As Integer, ByVal PwdServer As String) As Boolean
        ' Update establishment IP at server
        Dim ServerObject As New SqlConnection("data Source=" + IPServer + ";User Id=sa;Password=" + PwdServer + " ;Connect Timeout=45;Initial Catalog=" + DbNameServer + ";")
        Dim ServerCommand As New SqlCommand

        ServerCommand.Connection = ServerObject
        ServerCommand.CommandType = CommandType.Text
        ServerCommand.CommandText = "UPDATE Branchs SET  IPAdress=@BranchIP WHERE BranchNo =@BranchId and CompID=@CompID "

        ServerCommand.Parameters.AddWithValue("@BranchIP", NewPublicIP)
        ServerCommand.Parameters.AddWithValue("@CompID", CompID)
        ServerCommand.Parameters.AddWithValue("@BranchId", LocalBranchID)
        Dim success As Boolean = True

        Try
            ServerObject.Open()
            ServerCommand.ExecuteNonQuery()
            success = True

            ' Register the branch as a linked server
            Try
                ' A second connection with the identical string is used, so the registration runs
                ' on the same server and database as the update.
                Using rSrver As New SqlConnection("data Source=" + IPServer + ";User Id=sa;Password=" + PwdServer + " ;Connect Timeout=45;Initial Catalog=" + DbNameServer + ";")
                    rSrver.Open()
                    ' Both procedures run in one batch with the name and remote password as
                    ' parameter values; @useself=false makes the linked server log in with the
                    ' stored sa login rather than the caller's own credentials.
                    Using cmRserver As New SqlCommand("EXEC sp_addlinkedserver @server=@LinkedServer;
                        EXEC sp_addlinkedsrvlogin @rmtsrvname=@LinkedServer,
                        @useself=false, @rmtuser='sa', @rmtpassword=@RemotePassword", rSrver)
                        ' If turns a Nothing argument into an empty string, since a null parameter
                        ' value would leave the parameter unsupplied.
                        cmRserver.Parameters.AddWithValue("@LinkedServer", If(NewPublicIP, ""))
                        cmRserver.Parameters.AddWithValue("@RemotePassword", If(PwdServer, ""))
                        cmRserver.ExecuteNonQuery()

                    End Using
                End Using

            Catch ex As Exception
                success = True

            End Try

        Catch ex As Exception
            success = False

        End Try
        Return success
    End Function

    ''' <summary>
    ''' Same address update as the first step of UpdateBranchsIP, but on the ConStr(False) database
    ''' and with no linked-server registration; 1 or 0 becomes True or False.
    ''' </summary>
    Public Shared Function UpdateLocalBranchIP(ByVal BranchIP As String, ByVal CompID As Integer, ByVal BranchId As Integer) As Boolean
        Dim DBOObject As New SqlConnection(ConStr(False))
        Dim DBOCommand As New SqlCommand

        DBOCommand.Connection = DBOObject
        DBOCommand.CommandType = CommandType.Text
        DBOCommand.CommandText = "UPDATE Branchs SET  IPAdress=@BranchIP WHERE BranchNo = @BranchId and CompID=@CompID "

        DBOCommand.Parameters.AddWithValue("@BranchIP", BranchIP)
        DBOCommand.Parameters.AddWithValue("@CompID", CompID)
        DBOCommand.Parameters.AddWithValue("@BranchId", BranchId)
        Try
            DBOObject.Open()
            DBOCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If DBOObject.State = ConnectionState.Open Then DBOObject.Close()
        End Try
    End Function

    ''' <summary>
    ''' Numbers stored in users.User_Group_no, of which CheckUserSupperAdmin tests only
    ''' CompanyAdministrators. They are fixed codes, so changing a value changes how existing rows
    ''' are read; 3 and 4 have no member here.
    ''' </summary>
    Public Enum UsersType
        BranchAdmin = 1
        Cashiers = 2
        Users = 5
        CompanyAdministrators = 6
    End Enum

End Class
