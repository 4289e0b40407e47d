' Reads and writes billiard tables and their groups in SQL Server, and each method builds its own
' connection from ConStr. Reads fill a DataTable through SqlDataAdapter, which opens and closes
' the connection itself. Writes open the connection explicitly and close it in Finally. Adds and
' updates go through stored procedures, while lookups and deletes build text SQL by joining
' Integer IDs. DeleteGroupBilliard removes only the group row, and Check_IfGroupIncludeTable is
' the method that lists tables still pointing at a group's R_RoomID.
Imports System.Data.SqlClient
''' <summary>
''' Runs its own SQL against TableReservation for tables and GroupBilliards_Table for groups; a
''' table belongs to a group through R_RoomID. Read methods return an empty DataTable on any error
''' instead of throwing, except the in-use checks, which rethrow the error.
''' </summary>
Public Class clsBilliardsTables

    ''' <summary>
    ''' Sorting by R_RoomID keeps the tables of one group together. Because errors are swallowed, a
    ''' caller cannot tell a failed query from having no tables.
    ''' </summary>
    Shared Function SelectAll_Tables() As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim DT As New DataTable
        Dim da As New SqlDataAdapter
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "SELECT R_ID, R_Name, R_TableNumber, R_TableBarcode, R_ImagePath, R_RoomID, R_IsPerHour, R_IsConnectedToPort, R_CodeOpenTable, R_CodeCloseTable FROM TableReservation ORDER BY R_RoomID "
        Try
            da.SelectCommand = Cmd
            da.Fill(DT)
        Catch ex As Exception
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' ID starts at 0 and receives the stored procedure's RETURN value. If the procedure returns 7,
    ''' the method returns 7; on any exception it returns 0, which is also what a procedure with no
    ''' RETURN statement yields. No return type is declared, so the result arrives as Object.
    ''' </summary>
    Shared Function AddBilliardsTables(ByVal TableNo As Integer, ByVal TableName As String, ByVal GroupBarcode As String, ByVal R_ImageTable As String,
ByVal IsAvailable As Boolean, ByVal Isused As Boolean, ByVal RoomID As Integer, ByVal IsPreHour As Boolean, ByVal IsConnectedToPort As Boolean, ByVal CodeOpenTable As String, ByVal CodeCloseTable As String)
        Dim Co As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ID As Integer
        cmd.Connection = Co
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_AddNew_TableBilliard"
        cmd.Parameters.AddWithValue("@R_Name", TableName)
        cmd.Parameters.AddWithValue("@GroupBarcode", GroupBarcode)
        cmd.Parameters.AddWithValue("@R_ImageTable", R_ImageTable)
        cmd.Parameters.AddWithValue("@R_IsAvailable", IsAvailable)
        cmd.Parameters.AddWithValue("@R_IsUsed", Isused)
        cmd.Parameters.AddWithValue("@R_RoomID", RoomID)
        cmd.Parameters.AddWithValue("@R_IsPerHour", IsPreHour)
        cmd.Parameters.AddWithValue("@R_IsConnectedToPort", IsConnectedToPort)
        cmd.Parameters.AddWithValue("@R_CodeOpenTable", CodeOpenTable)
        cmd.Parameters.AddWithValue("@R_CodeCloseTable", CodeCloseTable)
        cmd.Parameters.AddWithValue("@R_TableNumber", TableNo)
        ' The 0 supplied here is ignored; the direction set on the next line makes ADO.NET fill
        ' this parameter with the procedure's RETURN value after execution.
        cmd.Parameters.AddWithValue("ReturnValue", ID)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Co.Open()
            cmd.ExecuteNonQuery()
            ' Value is an Object, and the assignment converts it to Integer implicitly.
            ID = cmd.Parameters("ReturnValue").Value
            Return ID
        Catch ex As Exception
            Return ID
        Finally
            ' The connection is closed only if Open succeeded; if Open threw, the state is still
            ' Closed and nothing needs closing.
            If (Co.State = ConnectionState.Open) Then
                Co.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Works like AddBilliardsTables, but R_ID selects the row to change. The same ReturnValue
    ''' pattern gives the procedure's RETURN value, or 0 on any error.
    ''' </summary>
    Shared Function UpdateBilliardsTables(ByVal R_ID As Integer, ByVal TableNo As Integer, ByVal TableName As String, ByVal GroupBarcode As String, ByVal R_ImageTable As String,
ByVal IsAvailable As Boolean, ByVal Isused As Boolean, ByVal RoomID As Integer, ByVal IsPreHour As Boolean, ByVal IsConnectedToPort As Boolean, ByVal CodeOpenTable As String, ByVal CodeCloseTable As String)
        Dim Co As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ID As Integer
        cmd.Connection = Co
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Update_TableBilliard"
        cmd.Parameters.AddWithValue("@R_ID", R_ID)
        cmd.Parameters.AddWithValue("@R_Name", TableName)
        cmd.Parameters.AddWithValue("@GroupBarcode", GroupBarcode)
        cmd.Parameters.AddWithValue("@R_ImageTable", R_ImageTable)
        cmd.Parameters.AddWithValue("@R_IsAvailable", IsAvailable)
        cmd.Parameters.AddWithValue("@R_IsUsed", Isused)
        cmd.Parameters.AddWithValue("@R_RoomID", RoomID)
        cmd.Parameters.AddWithValue("@R_IsPerHour", IsPreHour)
        cmd.Parameters.AddWithValue("@R_IsConnectedToPort", IsConnectedToPort)
        cmd.Parameters.AddWithValue("@R_CodeOpenTable", CodeOpenTable)
        cmd.Parameters.AddWithValue("@R_CodeCloseTable", CodeCloseTable)
        cmd.Parameters.AddWithValue("@R_TableNumber", TableNo)
        cmd.Parameters.AddWithValue("ReturnValue", ID)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Co.Open()
            cmd.ExecuteNonQuery()
            ID = cmd.Parameters("ReturnValue").Value
            Return ID
        Catch ex As Exception
            Return ID
        Finally
            If (Co.State = ConnectionState.Open) Then
                Co.Close()
            End If
        End Try
    End Function

    Shared Function Select_TableByID(ByVal TableID As Integer) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim DT As New DataTable
        Dim da As New SqlDataAdapter
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        ' TableID is an Integer, so only digits are joined into the text; for example, 5 gives
        ' "WHERE R_ID = 5".
        cmd.CommandText = "SELECT R_ID, R_Name, R_TableNumber, R_TableBarcode, R_ImagePath, R_RoomID, R_IsPerHour, R_IsConnectedToPort, R_CodeOpenTable, R_CodeCloseTable FROM TableReservation WHERE R_ID = " & TableID
        Try
            da.SelectCommand = cmd
            da.Fill(DT)
        Catch ex As Exception
        End Try
        Return DT
    End Function
    Shared Function SelectMax_GroupID() As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim DT As New DataTable
        Dim da As New SqlDataAdapter
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        ' MAX yields one row even when the group table is empty, and in that case MaxRoomID is
        ' DBNull. With rooms 1, 2 and 4 it gives 4.
        cmd.CommandText = "SELECT  MAX(R_RoomID) As MaxRoomID FROM GroupBilliards_Table"
        Try
            da.SelectCommand = cmd
            da.Fill(DT)
        Catch ex As Exception
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' Runs whatever text the caller supplies, exactly as given, and returns an empty DataTable if
    ''' it fails.
    ''' </summary>
    Shared Function SelectStatement(ByVal SQLString As String) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim DT As New DataTable
        Dim da As New SqlDataAdapter
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = SQLString
        Try
            da.SelectCommand = cmd
            da.Fill(DT)
        Catch ex As Exception
        End Try
        Return DT
    End Function
    ''' <summary>
    ''' An empty result means the table is not marked used; a failed query throws.
    ''' </summary>
    Shared Function Check_TableIfUsedByID(ByVal TableID As Integer) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim DT As New DataTable
        Dim da As New SqlDataAdapter
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        ' Only a row with this R_ID whose R_IsUsed equals 'True' comes back, together with its
        ' R_StartTime.
        cmd.CommandText = "SELECT R_StartTime, R_IsUsed  FROM TableReservation WHERE R_ID = " & TableID & "And R_IsUsed = 'True'"
        Try
            da.SelectCommand = cmd
            da.Fill(DT)
        Catch ex As Exception
            ' A bare Throw keeps the original stack trace, so callers must catch this, unlike the
            ' other reads in the class.
            Throw
        End Try
        Return DT
    End Function


    ''' <summary>
    ''' Returns 1 whenever the DELETE runs without error, even if no row had that R_ID, because the
    ''' affected-row count is not checked. Any exception gives 0.
    ''' </summary>
    Shared Function DeleteOneTableBilliard(ByVal TableID As Integer)
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "Delete  FROM TableReservation WHERE R_ID = " & TableID
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If (Con.State = ConnectionState.Open) Then
                Con.Close()
            End If
        End Try
    End Function

    Shared Function Select_Group() As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim DT As New DataTable
        Dim da As New SqlDataAdapter
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        ' Returns only the room ID and name of every group, in no guaranteed order.
        cmd.CommandText = "SELECT  R_RoomID, GroupName   FROM GroupBilliards_Table "
        Try
            da.SelectCommand = cmd
            da.Fill(DT)
        Catch ex As Exception
        End Try
        Return DT
    End Function


    Shared Function Select_GroupByID(ByVal GroupID As Integer) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim DT As New DataTable
        Dim da As New SqlDataAdapter
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        ' The argument is compared with R_RoomID, the same number that tables carry in their own
        ' R_RoomID, and not with the GroupID column.
        cmd.CommandText = "SELECT GroupID, R_RoomID, GroupName, GroupBarcode, R_ImageTable FROM GroupBilliards_Table Where R_RoomID =" & GroupID
        Try
            da.SelectCommand = cmd
            da.Fill(DT)
        Catch ex As Exception
        End Try
        Return DT
    End Function

    ''' <summary>
    ''' GroupNo is stored as R_RoomID. The result is the procedure's RETURN value, or 0 if the call
    ''' throws.
    ''' </summary>
    Shared Function AddGroupBilliardTable(ByVal GroupNo As Integer, ByVal GroupName As String, ByVal GroupBarcode As String, ByVal R_ImageTable As String)
        Dim Co As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim msg As Integer
        cmd.Connection = Co
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_AddNew_GroupBilliard_Table"
        cmd.Parameters.AddWithValue("@R_RoomID", GroupNo)
        cmd.Parameters.AddWithValue("@GroupName", GroupName)
        cmd.Parameters.AddWithValue("@GroupBarcode", GroupBarcode)
        cmd.Parameters.AddWithValue("@R_ImageTable", R_ImageTable)
        cmd.Parameters.AddWithValue("ReturnValue", msg)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Co.Open()
            cmd.ExecuteNonQuery()
            msg = cmd.Parameters("ReturnValue").Value
            Return msg
        Catch ex As Exception
            Return msg
        Finally
            If (Co.State = ConnectionState.Open) Then
                Co.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The procedure's RETURN value is not read here; success is reported as 1 and any exception as
    ''' 0.
    ''' </summary>
    Shared Function UpdateGroupBilliard_Table(ByVal R_RoomID As Integer, ByVal GroupName As String, ByVal GroupBarcode As String, ByVal R_ImageTable As String)
        Dim Co As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Co
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Update_GroupBilliard_Table"
        cmd.Parameters.AddWithValue("@R_RoomID", R_RoomID)
        cmd.Parameters.AddWithValue("@GroupName", GroupName)
        cmd.Parameters.AddWithValue("@GroupBarcode", GroupBarcode)
        cmd.Parameters.AddWithValue("@R_ImageTable", R_ImageTable)
        Try
            Co.Open()
            cmd.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If (Co.State = ConnectionState.Open) Then
                Co.Close()
            End If
        End Try
    End Function

    Shared Function Check_IfGroupIncludeTable(ByVal R_RoomID As Integer) As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim DT As New DataTable
        Dim da As New SqlDataAdapter
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        ' Any returned row means at least one table still belongs to the group.
        cmd.CommandText = "SELECT * FROM TableReservation WHERE R_RoomID = " & R_RoomID
        Try
            da.SelectCommand = cmd
            da.Fill(DT)
        Catch ex As Exception
            Throw
        End Try
        Return DT
    End Function

    Shared Function DeleteGroupBilliard(ByVal GroupID As Integer)
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandType = CommandType.Text
        ' Only the group row is removed. TableReservation rows with the same R_RoomID remain, so
        ' checking them first with Check_IfGroupIncludeTable decides whether they would be left
        ' pointing at a missing group.
        cmd.CommandText = "Delete FROM GroupBilliards_Table  WHERE R_RoomID = " & GroupID
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If (Con.State = ConnectionState.Open) Then
                Con.Close()
            End If
        End Try
    End Function

End Class
