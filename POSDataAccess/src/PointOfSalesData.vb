' Shared ADO.NET helpers for the Points_Informations table, which holds one row per sales terminal
' scoped by Point_ID, CompID and BranchNo, and for seeding a terminal's SettingsProgram rows. Each
' call builds and owns its own SqlConnection, from ConStr for the local database or from a
' caller-supplied string for the server copy, so the class keeps no state between calls. Writers
' turn failures into 1/0 or True/False; most readers return a DataTable and let errors reach the
' caller, but a few return an empty table instead. SelectLastSrl_Points_Informations computes the
' next free Point_ID in a company and branch. A caller can pass that number to
' AddPoints_Informations and then to AddPointPermissions or Insert_SettingProgram to copy settings
' to the new terminal.
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Net.Http
Imports POSBuissnes

Public Class PointOfSalesData

#Region " Points_Data "
    ''' <summary>
    ''' Inserts one terminal row with all twelve columns as given. There is no declared return type,
    ''' so the result is an Object holding 1 on success or 0 when anything fails, such as a
    ''' duplicate key, a null that a column rejects or an unreachable server.
    ''' </summary>
    Public Shared Function AddPoints_Informations(Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk_Address As String, ClientId As String, SecretKey As String, CompID As Integer)
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        command.Connection = connection
        command.CommandType = CommandType.Text

        'Insert
        command.CommandText = " INSERT INTO Points_Informations (Point_ID, Point_AName, Point_EName, BranchNo, " &
                              " ComputerName, InstanceName,DataBaseName,Password,AnyDesk_Address,ClientId,SecretKey,CompID) " &
                              "  VALUES (@Point_ID, @Point_AName, @Point_EName , @BranchNo, " &
                              "  @ComputerName, @InstanceName,@DataBaseName,@Password,@AnyDesk_Address,@ClientId,@SecretKey,@CompID)"
        command.Parameters.AddWithValue("@Point_ID", Point_ID)
        command.Parameters.AddWithValue("@Point_AName", Point_AName)
        command.Parameters.AddWithValue("@Point_EName", Point_EName)
        command.Parameters.AddWithValue("@BranchNo", BranchNo)
        command.Parameters.AddWithValue("@ComputerName", ComputerName)
        command.Parameters.AddWithValue("@InstanceName", InstanceName)
        command.Parameters.AddWithValue("@DataBaseName", DataBaseName)
        command.Parameters.AddWithValue("@Password", Password)
        command.Parameters.AddWithValue("@AnyDesk_Address", AnyDesk_Address)
        command.Parameters.AddWithValue("@ClientId", ClientId)
        command.Parameters.AddWithValue("@SecretKey", SecretKey)
        command.Parameters.AddWithValue("@CompID", CompID)


        ' Returns 1 whenever ExecuteNonQuery completes, without checking the affected row count.
        Try
            connection.Open()
            command.ExecuteNonQuery()

            Return 1
        Catch ex As Exception
            'If File Exists Write Log File
            If (IO.File.Exists(IO.Directory.GetCurrentDirectory() & "\LogFile.txt")) Then
                ' The second argument True opens the file for appending, so earlier log lines
                ' stay.
                Dim sWrite As New StreamWriter(IO.Directory.GetCurrentDirectory() & "\LogFile.txt", True)

                sWrite.Write(ex.Message & "    This error created on " & CStr(DateTime.Now) & "  ")
                sWrite.Close()
            End If
            Debug.Print(ex.Message)
            Return 0
        Finally
            ' Closes the connection on both paths, because nothing else disposes it.
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every descriptive column of one terminal. Point_ID, CompID and BranchNo appear in
    ''' the WHERE clause, so BranchNo is only ever set to its current value and these methods cannot
    ''' move a terminal to another branch. Returns 1 even when no row matched, and 0 on any
    ''' exception.
    ''' </summary>
    Public Shared Function UpdatePoints_Informations(Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk_Address As String, ClientId As String, Secretkey As String, CompID As Integer)
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        command.Connection = connection
        command.CommandType = CommandType.Text

        'Update
        command.CommandText = "UPDATE Points_Informations SET Point_AName=@Point_AName," &
        " Point_EName=@Point_EName," &
        " BranchNo=@BranchNo, ComputerName=@ComputerName, InstanceName=@InstanceName,DataBaseName=@DataBaseName, Password = @Password,AnyDesk_Address = @AnyDesk_Address ,ClientId = @ClientId,Secretkey = @Secertkey" &
        " WHERE Point_ID = @Point_ID and CompID=@CompID and BranchNo=@BranchNo "

        command.Parameters.AddWithValue("@Point_ID", Point_ID)
        command.Parameters.AddWithValue("@Point_AName", Point_AName)
        command.Parameters.AddWithValue("@Point_EName", Point_EName)
        command.Parameters.AddWithValue("@BranchNo", BranchNo)
        command.Parameters.AddWithValue("@ComputerName", ComputerName)
        command.Parameters.AddWithValue("@InstanceName", InstanceName)
        command.Parameters.AddWithValue("@DataBaseName", DataBaseName)
        command.Parameters.AddWithValue("@Password", Password)
        command.Parameters.AddWithValue("@AnyDesk_Address", AnyDesk_Address)
        command.Parameters.AddWithValue("@ClientId", ClientId)
        ' The parameter name must match the spelling @Secertkey used in the SET clause; renaming
        ' only one of them makes the command fail and the method return 0.
        command.Parameters.AddWithValue("@Secertkey", Secretkey)
        command.Parameters.AddWithValue("@CompID", CompID)

        Try
            connection.Open()
            command.ExecuteNonQuery()

            Return 1
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return 0
        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Matches rows by Point_ID and BranchNo only, with no CompID filter, so terminals with that
    ''' number in that branch are removed for every company. Returns 1 even if no row existed.
    ''' </summary>
    Public Shared Function DeletePoints_Informations(Point_ID As Integer, BranchNo As Integer) As Integer
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        command.Connection = connection
        command.CommandType = CommandType.Text

        'Delete
        command.CommandText = "DELETE Points_Informations WHERE Point_ID = @Point_ID and BranchNo=@BranchNo "
        command.Parameters.AddWithValue("@Point_ID", Point_ID)
        command.Parameters.AddWithValue("@BranchNo", BranchNo)

        Try
            connection.Open()
            command.ExecuteNonQuery()

            Return 1
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return 0
        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' No Try block here, so connection or SQL errors reach the caller. Fill opens and closes the
    ''' connection itself because it is passed in closed.
    ''' </summary>
    Public Shared Function GetAll_Points_InformationsInformations(CompID As Integer, BranchNo As Integer) As DataTable
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim dt As New DataTable
        Dim adapter As New SqlDataAdapter
        command.Connection = connection
        command.CommandType = CommandType.Text
        command.CommandText = "SELECT * FROM Points_Informations where CompID=@CompID and BranchNo=@BranchNo"
        command.Parameters.AddWithValue("@CompID", CompID)
        command.Parameters.AddWithValue("@BranchNo", BranchNo)
        adapter.SelectCommand = command
        adapter.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' The parameters are untyped, so AddWithValue infers each SQL type from the runtime value.
    ''' Returns True when a different terminal in the same company and branch already uses this
    ''' computer name. Passing the edited terminal's own number as PointNo excludes its row, so
    ''' saving a terminal under its unchanged name returns False.
    ''' </summary>
    Public Shared Function CheckComputerNameIsExists(ComputerName, PointNo, CompID, BranchID) As Boolean
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim dt As New DataTable
        Dim adapter As New SqlDataAdapter
        command.Connection = connection
        command.CommandType = CommandType.Text
        command.CommandText = " SELECT * FROM Points_Informations 
WHERE ComputerName=@ComputerName  
and   Point_ID <> @PointNo and BranchID = @BranchID and CompID = @CompID "
        command.Parameters.AddWithValue("@ComputerName", ComputerName)
        command.Parameters.AddWithValue("@PointNo", PointNo)
        command.Parameters.AddWithValue("@CompID", CompID)
        command.Parameters.AddWithValue("@BranchID", BranchID)
        adapter.SelectCommand = command
        adapter.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Before selecting, the batch adds a nullable date column LastInv when INFORMATION_SCHEMA
    ''' shows it missing. Later reads and the Type 3 update in UpdatePoints_SearchItems can then
    ''' rely on it. When the column already exists the ALTER is skipped, so the method is harmless
    ''' to repeat.
    ''' </summary>
    Public Shared Function SelectPoints_InformationsInformations_ByID(Point_ID As Integer, CompID As Integer, BranchNo As Integer) As DataTable
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim dt As New DataTable
        Dim adapter As New SqlDataAdapter
        command.Connection = connection
        command.CommandType = CommandType.Text
        command.CommandText = " If Not EXISTS(    Select *    From INFORMATION_SCHEMA.COLUMNS    Where TABLE_NAME = 'Points_Informations' AND COLUMN_NAME = 'LastInv')    BEGIN    ALTER TABLE Points_Informations        ADD LastInv date     End;  If Not EXISTS (       Select *       FROM INFORMATION_SCHEMA.COLUMNS      WHERE TABLE_NAME = 'Points_Informations' AND COLUMN_NAME = 'LastInv' )  BEGIN      ALTER TABLE Points_Informations      ADD LastInv date   END;   SELECT * FROM Points_Informations WHERE Point_ID = @Point_ID and  BranchNo=@BranchNo and  CompID=@CompID "
        command.Parameters.AddWithValue("@Point_ID", Point_ID)
        command.Parameters.AddWithValue("@CompID", CompID)
        command.Parameters.AddWithValue("@BranchNo", BranchNo)
        adapter.SelectCommand = command
        adapter.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Same row lookup as the ByID variant but without the schema step; the BranchID argument is
    ''' matched against the BranchNo column.
    ''' </summary>
    Public Shared Function SelectPoints_InformationsInformations_ByIDToExl(Point_ID As Integer, BranchID As Integer, CompID As Integer) As DataTable
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim dt As New DataTable
        Dim adapter As New SqlDataAdapter
        command.Connection = connection
        command.CommandType = CommandType.Text
        command.CommandText = "SELECT * FROM Points_Informations WHERE Point_ID = @Point_ID  and BranchNo=@BranchID and  CompID=@CompID "
        command.Parameters.AddWithValue("@BranchID", BranchID)
        command.Parameters.AddWithValue("@Point_ID", Point_ID)
        command.Parameters.AddWithValue("@CompID", CompID)
        adapter.SelectCommand = command
        adapter.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Returns one more than the highest Point_ID in the company and branch, or 1 when there are
    ''' none. For example, existing terminals 1, 2 and 5 give 6, so gaps are not reused.
    ''' </summary>
    Public Shared Function SelectLastSrl_Points_Informations(BranchID As Integer, CompID As Integer) As Integer
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim MaxNo As Integer
        command.Connection = connection
        command.CommandType = CommandType.Text
        command.CommandText = "Select @Point_ID = ISNULL(Max(Point_ID),0) + 1 FROM Points_Informations where CompID=@CompID and BranchNo=@BranchNo "
        ' MaxNo is still 0 here; it only gives the output parameter an integer type before the
        ' query assigns it.
        command.Parameters.AddWithValue("@Point_ID", MaxNo)
        command.Parameters.AddWithValue("@BranchNo", BranchID)
        command.Parameters.AddWithValue("@CompID", CompID)
        ' Marking the parameter as Output lets the SELECT assignment come back without a result
        ' set, so ExecuteScalar is called only to run the batch.
        command.Parameters("@Point_ID").Direction = ParameterDirection.Output
        Try
            connection.Open()
            command.ExecuteScalar()
            ' If the query fails, the Catch block passes the error on to the caller.
            MaxNo = CInt(command.Parameters("@Point_ID").Value)
            Return MaxNo
        Catch ex As Exception
            ' Rethrows with the original stack trace instead of returning a sentinel, unlike the
            ' insert and update methods.
            Throw
        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Returns every terminal of one branch of one company; errors propagate to the caller.
    ''' </summary>
    Public Shared Function SelectPoints_InformationsInformations_ByBranchID(BranchNo As Integer, CompID As Integer) As DataTable
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim dt As New DataTable
        Dim adapter As New SqlDataAdapter
        command.Connection = connection
        command.CommandType = CommandType.Text
        command.CommandText = "SELECT * FROM Points_Informations WHERE BranchNo = @BranchNo and CompID=@CompID "
        command.Parameters.AddWithValue("@BranchNo", BranchNo)
        command.Parameters.AddWithValue("@CompID", CompID)
        adapter.SelectCommand = command
        adapter.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Returns the Point_ID values registered for this computer name in the company and branch.
    ''' </summary>
    Public Shared Function SelectPointsNoByComputerName(ComputerName As String, CompID As Integer, BranchID As Integer) As DataTable
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        Dim dt As New DataTable
        Dim adapter As New SqlDataAdapter
        command.Connection = connection
        command.CommandType = CommandType.Text
        command.CommandText = "SELECT Point_ID FROM Points_Informations
                        WHERE (ComputerName = @ComputerName) and CompID = @CompID and BranchID = @BranchID "
        command.Parameters.AddWithValue("@ComputerName", ComputerName)
        command.Parameters.AddWithValue("@BranchID", BranchID)
        command.Parameters.AddWithValue("@CompID", CompID)
        adapter.SelectCommand = command
        adapter.Fill(dt)
        ' When no terminal matches, a row whose first column (Point_ID) is 1 is added. Callers
        ' therefore always get at least one row, and an unregistered computer falls back to
        ' terminal 1.
        If dt.Rows.Count = 0 Then
            dt.Rows.Add(1)
        End If
        Return dt
    End Function
    ''' <summary>
    ''' Finds the terminal row for a computer name. On any exception the error is only printed and
    ''' the empty table is returned, so a failed query looks the same as no match.
    ''' </summary>
    Public Shared Function Select_PointInfo(ByVal CompId As Integer, ByVal BranchNo As Integer, ComputerName As String) As DataTable

        Dim _Conn = New SqlConnection(ConStr)
        Dim _Cmd = New SqlCommand
        Dim _Dt = New DataTable
        Dim _Da = New SqlDataAdapter
        Try
            _Cmd.Connection = _Conn
            _Cmd.CommandType = CommandType.Text
            _Cmd.CommandText = " SELECT *  FROM Points_Informations WHERE" &
                               " (CompId = @CompId AND BranchNo = @BranchNo) AND (ComputerName = @ComputerName)"

            _Cmd.Parameters.AddWithValue("@CompId", CompId)
            _Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
            _Cmd.Parameters.AddWithValue("@ComputerName", ComputerName)
            _Da.SelectCommand = _Cmd
            _Da.Fill(_Dt)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return _Dt
    End Function
    ''' <summary>
    ''' Same swallow-and-return-empty behavior as Select_PointInfo, but the lookup uses the terminal
    ''' number instead of the computer name.
    ''' </summary>
    Public Shared Function Get_PointInfo(ByVal CompId As Integer, ByVal BranchNo As Integer, ByVal PointNo As Integer) As DataTable
        Dim _Conn = New SqlConnection(ConStr)
        Dim _Cmd = New SqlCommand
        Dim _Dt = New DataTable
        Dim _Da = New SqlDataAdapter
        Try
            _Cmd.Connection = _Conn
            _Cmd.CommandType = CommandType.Text
            _Cmd.CommandText = " SELECT *  FROM Points_Informations WHERE" &
                               " (CompId = @CompId AND BranchNo = @BranchNo) AND (Point_ID = @PointNo)"

            _Cmd.Parameters.AddWithValue("@CompId", CompId)
            _Cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
            _Cmd.Parameters.AddWithValue("@PointNo", PointNo)
            _Da.SelectCommand = _Cmd
            _Da.Fill(_Dt)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return _Dt
    End Function

    Private Shared Function SavePointInfoInServer(Type As String, Id As String, Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk_Address As String, TeamViewer_Address As String, Other_Address As String) As Boolean

        Dim connectionServer As New SqlConnection(ConStrServer)
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim trans As SqlTransaction

        Try
            command.CommandTimeout = 3000000
            If connectionServer.State = ConnectionState.Closed Then
                connectionServer.Open()
            End If
            command.Connection = connectionServer
            command.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Type picks the single column to update: 1 is CallCenter, 2 is SearchItems, 3 is LastInv, and
    ''' any other value is LastBackUp. Returns 1 after execution and 0 on a database error.
    ''' </summary>
    Public Shared Function UpdatePoints_SearchItems(Point_ID As String, Data As String, CompID As Integer, BranchNo As Integer, Type As Integer) As Integer
        Dim connection As New SqlConnection(ConStr)
        Dim command As New SqlCommand
        command.Connection = connection
        command.CommandType = CommandType.Text

        'Update
        If Type = 1 Then

            command.CommandText = "UPDATE Points_Informations SET CallCenter=@Data WHERE Point_ID = @Point_ID and CompID=@CompID and BranchNo=@BranchNo "
        ElseIf Type = 2 Then
            command.CommandText = "UPDATE Points_Informations SET SearchItems=@Data WHERE Point_ID = @Point_ID and CompID=@CompID and BranchNo=@BranchNo "

        ElseIf Type = 3 Then
            command.CommandText = "UPDATE Points_Informations SET LastInv=@Data WHERE Point_ID = @Point_ID   and CompID=@CompID and BranchNo=@BranchNo "
        Else

            command.CommandText = "UPDATE Points_Informations SET LastBackUp=@Data WHERE Point_ID = @Point_ID and CompID=@CompID and BranchNo=@BranchNo "
        End If

        command.Parameters.AddWithValue("@Point_ID", Point_ID)
        ' Types 3 and 4 send Data as a DateTime; another value such as 5 still updates LastBackUp
        ' but sends the text as is. Convert.ToDateTime runs outside the Try, so unparseable text
        ' throws to the caller rather than returning 0.
        If Type = 3 Or Type = 4 Then
            command.Parameters.AddWithValue("@Data", Convert.ToDateTime(Data))
        Else
            command.Parameters.AddWithValue("@Data", Data)
        End If
        command.Parameters.AddWithValue("@CompID", CompID)
        command.Parameters.AddWithValue("@BranchNo", BranchNo)

        Try
            connection.Open()
            command.ExecuteNonQuery()

            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Seeds SettingsProgram rows for a terminal. The outer NOT EXISTS check makes repeat calls
    ''' insert nothing once the terminal has rows. If neither source terminal has rows, nothing is
    ''' inserted and the method still returns 1. The INSERT has no column list, so the SELECT order
    ''' must match SettingsProgram's column order. Example: terminal 3 in branch 2 copies branch 2
    ''' terminal 1's rows with PointNumber 3 and BranchID 2.
    ''' </summary>
    Public Shared Function AddPointPermissions(Point_ID As Integer, CompID As Integer, BranchID As Integer)
        Using connection As New SqlConnection(ConStr)
            ' The first source is terminal 1 of the same branch, with PointNumber replaced by the
            ' new terminal number. Otherwise the rows of terminal 1 in branch 1 are copied,
            ' also with PointNumber replaced by the new terminal number.
            Dim query As String = "
            IF NOT EXISTS (SELECT 1 FROM dbo.SettingsProgram WHERE BranchID = @BranchID AND CompID = @CompID AND PointNumber = @PointNo) 
            BEGIN 
                IF EXISTS (SELECT 1 FROM dbo.SettingsProgram WHERE BranchID = @BranchID AND CompID = @CompID AND PointNumber = 1) 
                BEGIN 
                    INSERT INTO SettingsProgram  
                    SELECT @PointNo, [ID], [Description], [Status], [Password], @CompID, @BranchID
                    FROM dbo.SettingsProgram 
                    WHERE BranchID = @BranchID AND CompID = @CompID AND PointNumber = 1
                END 
                ELSE 
                BEGIN 
                    INSERT INTO SettingsProgram  
                    SELECT @PointNo, [ID], [Description], [Status], [Password], @CompID, @BranchID 
                    FROM dbo.SettingsProgram 
                    WHERE BranchID = 1 AND CompID = @CompID AND PointNumber = 1
                END 
            END"

            Using command As New SqlCommand(query, connection)
                command.Parameters.AddWithValue("@PointNo", Point_ID)
                command.Parameters.AddWithValue("@BranchID", BranchID)
                command.Parameters.AddWithValue("@CompID", CompID)

                Try
                    connection.Open()
                    command.ExecuteNonQuery()

                    Return 1
                Catch ex As Exception
                    'If File Exists Write Log File
                    If (IO.File.Exists(IO.Directory.GetCurrentDirectory() & "\LogFile.txt")) Then
                        ' This writer is opened without the append flag, so the existing file
                        ' content is replaced by this single message.
                        Dim sWrite As New StreamWriter(IO.Directory.GetCurrentDirectory() & "\LogFile.txt")
                        sWrite.Write(ex.Message & "    This error created on " & CStr(DateTime.Now) & "  ")
                        sWrite.Close()

                    End If
                    Debug.Print(ex.Message)
                    Return 0
                Finally
                    ' The Using blocks already dispose the connection; this explicit close just
                    ' releases it before the End Using.
                    If connection.State = ConnectionState.Open Then
                        connection.Close()
                    End If
                End Try
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Registers the terminal on the server database given by _constrServer through the stored
    ''' procedure Add_Point_Info and returns False on any failure. Outlet_ID and branch_id come from
    ''' the CompNote and BranchNote columns of the first row returned by
    ''' RestDataAcces.GetBrunchCompNote. That call sits outside the Try, so its own errors
    ''' propagate, but an empty result fails at Rows(0) inside the Try and yields False.
    ''' </summary>
    Public Shared Function SavePointInfoInServer(_constrServer As String, Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk As String, TeamViewer As String, OtherAddress As String, Type As Integer, Point As Integer) As Boolean

        Dim dtBrunchCompNote As DataTable = RestDataAcces.GetBrunchCompNote(BranchNo)
        Dim connectionServer As New SqlConnection(_constrServer)
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim trans As SqlTransaction

        Try
            command.CommandTimeout = 3000000
            If connectionServer.State = ConnectionState.Closed Then
                connectionServer.Open()
            End If
            'Set SQL Server Proc Type
            command.CommandType = CommandType.StoredProcedure
            command.CommandText = "Add_Point_Info"
            command.Parameters.AddWithValue("@Outlet_ID", dtBrunchCompNote.Rows(0).Item("CompNote"))
            command.Parameters.AddWithValue("@branch_id", dtBrunchCompNote.Rows(0).Item("BranchNote"))
            command.Parameters.AddWithValue("@Point_ID", Point_ID)
            command.Parameters.AddWithValue("@Point_AName", Point_AName)
            command.Parameters.AddWithValue("@Point_EName", Point_EName)
            command.Parameters.AddWithValue("@BranchNo", BranchNo)
            command.Parameters.AddWithValue("@ComputerName", ComputerName)
            command.Parameters.AddWithValue("@InstanceName", InstanceName)
            command.Parameters.AddWithValue("@DataBaseName", DataBaseName)
            command.Parameters.AddWithValue("@Password", Password)
            command.Parameters.AddWithValue("@AnyDesk_Address", AnyDesk)
            command.Parameters.AddWithValue("@TeamViewer_Address", TeamViewer)
            command.Parameters.AddWithValue("@Other_Address", OtherAddress)
            command.Parameters.AddWithValue("@Type", Type)

            'Execute SQL Server Proc
            command.CommandTimeout = 3000000
            If connectionServer.State = ConnectionState.Closed Then
                connectionServer.Open()
            End If
            command.Connection = connectionServer
            command.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Disposing closes the server connection whether the procedure succeeded or not.
            connectionServer.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Reads the server's address columns and names for every terminal of an outlet and branch,
    ''' sorted by Point_ID. The empty Catch means any failure returns whatever the table holds,
    ''' usually nothing, without telling the caller.
    ''' </summary>
    Public Shared Function SelectPointInfoInServer(OutletId As String, branch_id As String, _conStrServer As String) As DataTable
        Dim connection As New SqlConnection(_conStrServer)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable
        Try
            cmd.CommandTimeout = 3000000
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If
            cmd.Connection = connection
            cmd.CommandType = CommandType.Text
            cmd.CommandText = " select AnyDesk_Address,TeamViewer_Address,Other_Address,Point_ID,Point_AName from Points_Informations  where Outlet_ID= @Outlet_ID and branch_id=@branch_id order by Point_ID"
            cmd.Parameters.AddWithValue("@Outlet_ID", OutletId)
            cmd.Parameters.AddWithValue("@branch_id", branch_id)
            cmd.CommandTimeout = 3000000
            da.SelectCommand = cmd
            da.Fill(dt)
            cmd.Dispose()
            da.Dispose()
        Catch ex As Exception
        Finally
            connection.Dispose()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Same Add_Point_Info call as SavePointInfoInServer. Here the caller supplies the outlet and
    ''' branch identifiers directly, so no local lookup runs and a missing lookup row cannot cause a
    ''' failure.
    ''' </summary>
    Public Shared Function SavePointInServer(_conStrServer As String, Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk As String, TeamViewer As String, OtherAddress As String, Type As Integer, Point As Integer, OutLetId As String, BranchID As String) As Boolean

        Dim connectionServer As New SqlConnection(_conStrServer)
        Dim command As New SqlCommand
        Dim adapter As New SqlDataAdapter
        Dim trans As SqlTransaction

        Try
            command.CommandTimeout = 3000000
            If connectionServer.State = ConnectionState.Closed Then
                connectionServer.Open()
            End If
            'Set SQL Server Proc Type
            command.CommandType = CommandType.StoredProcedure
            command.CommandText = "Add_Point_Info"
            command.Parameters.AddWithValue("@Outlet_ID", OutLetId)
            command.Parameters.AddWithValue("@branch_id", BranchID)
            command.Parameters.AddWithValue("@Point_ID", Point_ID)
            command.Parameters.AddWithValue("@Point_AName", Point_AName)
            command.Parameters.AddWithValue("@Point_EName", Point_EName)
            command.Parameters.AddWithValue("@BranchNo", BranchNo)
            command.Parameters.AddWithValue("@ComputerName", ComputerName)
            command.Parameters.AddWithValue("@InstanceName", InstanceName)
            command.Parameters.AddWithValue("@DataBaseName", DataBaseName)
            command.Parameters.AddWithValue("@Password", Password)
            command.Parameters.AddWithValue("@AnyDesk_Address", AnyDesk)
            command.Parameters.AddWithValue("@TeamViewer_Address", TeamViewer)
            command.Parameters.AddWithValue("@Other_Address", OtherAddress)
            command.Parameters.AddWithValue("@Type", Type)

            'Execute SQL Server Proc
            command.CommandTimeout = 3000000
            If connectionServer.State = ConnectionState.Closed Then
                connectionServer.Open()
            End If
            command.Connection = connectionServer
            command.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            Return False
        Finally
            connectionServer.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same settings-seeding batch as AddPointPermissions, but through DataAdapter.Fill.
    ''' The batch produces no result set, so the returned table is always empty. Errors are only
    ''' printed, so callers cannot tell success from failure.
    ''' </summary>
    Public Shared Function Insert_SettingProgram(ByVal CompId As Integer, ByVal BranchNo As Integer, PointNo As Integer) As DataTable
        Dim _Conn = New SqlConnection(ConStr)
        Dim _Cmd = New SqlCommand
        Dim _Dt = New DataTable
        Dim _Da = New SqlDataAdapter
        Try
            _Cmd.Connection = _Conn
            _Cmd.CommandType = CommandType.Text
            _Cmd.CommandText = " IF NOT EXISTS (select 1 from dbo.SettingsProgram  where branchID = @branchID and compID =@CompID and PointNumber = @PointNo ) 
                        BEGIN 
	                        IF EXISTS (select 1 from dbo.SettingsProgram  where branchID = @branchID and compID =@CompID and PointNumber = 1 ) 
	                        BEGIN 
	                        --select 1 
		                        insert into SettingsProgram  
		                        select 
		                        @PointNo as  [PointNumber]
		                          ,[ID]
		                          ,[Description]
		                          ,[Status]
		                          ,[Password]
		                          ,@CompID as [CompID]
		                          ,@branchID as  [BranchID]
		                           from dbo.SettingsProgram 
		                        where branchID = @branchID and compID =@CompID and PointNumber = 1
	                        END 
	                        ELSE 
	                        BEGIN 
	                        --select 0 
		                        insert into SettingsProgram  
		                        select 
		                          @PointNo as  [PointNumber]
		                          ,[ID]
		                          ,[Description]
		                          ,[Status]
		                          ,[Password]
		                          ,@CompID as [CompID]
		                          ,@branchID as  [BranchID] from dbo.SettingsProgram 
		                        where branchID = 1 and compID =@CompID and PointNumber = 1
	                        END 
                        END "
            _Cmd.Parameters.AddWithValue("@CompId", CompId)
            _Cmd.Parameters.AddWithValue("@branchID", BranchNo)
            _Cmd.Parameters.AddWithValue("@PointNo", PointNo)

            _Da.SelectCommand = _Cmd
            _Da.Fill(_Dt)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return _Dt
    End Function
#End Region
End Class
