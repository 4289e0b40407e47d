' Reads and updates TableReservation rows, each describing a reservable table with its occupancy
' flag R_IsUsed, customer, start and end times and per-hour settings. Update_ReservationTableData
' opens a table, stamping start and optional end times, or clears it;
' RecordingTimeOut_ReservationTableData rewrites only the end time.
' CheckingIfTheLogOutBefore_ReservationTableData reports a NULL end time, and
' ReturnAllInformationAboutEndingTimeOfReservationTables lists per-hour tables with the minutes
' they have left. Each method builds its own connection from ConStr.
Imports System.Data.SqlClient

Public Class ReservationTablesDataAcces
    ''' <summary>
    ''' True keeps only rows with R_IsUsed = 0; R_IsAvailable is not tested. Both branches return
    ''' the same twelve columns in a different order, so read them by name. Errors reach the caller,
    ''' because the Try has no Catch.
    ''' </summary>
    Public Shared Function Get_AllReservationTables(ByVal ShowAvailableJust As Boolean) As DataTable
        Dim dt As New DataTable
        Dim con As New SqlConnection(ConStr)
        Try
            Dim cmd As New SqlCommand
            Dim adp As New SqlDataAdapter
            cmd.Connection = con
            If ShowAvailableJust = False Then
                cmd.CommandText = " SELECT    R_ID, C_Name,R_TableNumber, R_Name, R_StartTime,  R_TableBarcode, R_IsAvailable, R_IsUsed,R_IsPerHour, R_ImagePath,R_EndTime, R_RoomID FROM TableReservation"
            Else
                cmd.CommandText = " SELECT    R_ID, C_Name, R_Name, R_StartTime,R_IsPerHour,  R_TableNumber,R_TableBarcode, R_IsAvailable, R_IsUsed, R_ImagePath,R_EndTime, R_RoomID FROM TableReservation WHERE     (R_IsUsed = 0)"
            End If
            adp.SelectCommand = cmd
            adp.Fill(dt)
        Finally

        End Try
        Return dt
    End Function
    ''' <summary>
    ''' ExecuteScalar runs twice, once for the DBNull test and once for the value. COUNT(DISTINCT
    ''' R_RoomID) does not count NULL room IDs. Errors reach the caller.
    ''' </summary>
    Public Shared Function Get_CountOfR_Rooms() As Integer
        Dim dt As New DataTable
        Dim con As New SqlConnection(ConStr)
        Try
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandText = "SELECT   COUNT(DISTINCT R_RoomID) AS count FROM   TableReservation"
            con.Open()

            If IsDBNull(cmd.ExecuteScalar) Then
                Get_CountOfR_Rooms = 0
            Else
                Get_CountOfR_Rooms = CInt(cmd.ExecuteScalar)
            End If
            con.Close()
        Finally
            con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns one row for a matching R_ID and an empty table otherwise. The result includes the
    ''' port and open/close code columns that the list query omits.
    ''' </summary>
    Public Shared Function Get_ReservationTableInformation(ByVal R_ID As Object) As DataTable
        Dim dt As New DataTable
        Dim con As New SqlConnection(ConStr)
        Try
            Dim cmd As New SqlCommand
            Dim adp As New SqlDataAdapter
            cmd.Connection = con
            cmd.CommandText = " SELECT    R_ID, C_Name,R_IsPerHour,R_TableNumber, R_Name, R_StartTime," & vbCrLf &
"R_TableBarcode,C_ID, R_IsAvailable, R_IsUsed, R_ImagePath, R_RoomID,R_EndTime,R_IsConnectedToPort," & vbCrLf &
"R_CodeOpenTable,R_CodeCloseTable  FROM TableReservation WHERE     (R_ID = @R_ID)"
            cmd.Parameters.AddWithValue("@R_ID", R_ID)
            adp.SelectCommand = cmd
            adp.Fill(dt)
        Finally

        End Try
        Return dt
    End Function
    ''' <summary>
    ''' R_IsUsed True stamps R_StartTime with the local clock. A C_ID of "-1" is stored as NULL, and
    ''' a non-numeric C_ID makes CDbl throw. R_TimeOfReservation -1 leaves R_EndTime NULL; 90 at
    ''' 14:00 gives 15:30. False clears the start, end and customer columns. Errors reach the
    ''' caller.
    ''' </summary>
    Public Shared Function Update_ReservationTableData(ByVal R_ID As String, ByVal R_TimeOfReservation As Integer, ByVal R_IsUsed As Boolean, ByVal C_Name As String, ByVal C_ID As String) As Boolean
        Dim dt As New DataTable
        Dim con As New SqlConnection(ConStr)
        Dim Doing As Boolean = False
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandText = " UPDATE    TableReservation SET R_StartTime = @R_StartTime, R_IsUsed = @R_IsUsed, C_Name = @C_Name, C_ID = @C_ID,R_EndTime=@R_EndTime WHERE     (R_ID = @R_ID)"
        cmd.Parameters.AddWithValue("@R_ID", R_ID)
        cmd.Parameters.AddWithValue("@R_IsUsed", R_IsUsed)
        If R_IsUsed = True Then
            cmd.Parameters.AddWithValue("@C_Name", C_Name)
            cmd.Parameters.AddWithValue("@R_StartTime", Date.Now)
            If Not CDbl(C_ID) = -1 Then
                cmd.Parameters.AddWithValue("@C_ID", C_ID)
            Else
                cmd.Parameters.AddWithValue("@C_ID", DBNull.Value)
            End If
            If R_TimeOfReservation = -1 Then
                cmd.Parameters.AddWithValue("@R_EndTime", DBNull.Value)

            Else
                ' Date.Now is read again here, so the end time is measured from a slightly later
                ' instant than the start time stored above.
                cmd.Parameters.AddWithValue("@R_EndTime", Date.Now.AddMinutes(R_TimeOfReservation))

            End If
        Else
            cmd.Parameters.AddWithValue("@C_Name", DBNull.Value)
            cmd.Parameters.AddWithValue("@R_StartTime", DBNull.Value)
            cmd.Parameters.AddWithValue("@C_ID", DBNull.Value)
            cmd.Parameters.AddWithValue("@R_EndTime", DBNull.Value)
        End If

        Try
            con.Open()
            cmd.ExecuteNonQuery()
            Doing = True
            con.Close()
        Finally
            con.Close()
        End Try

        Update_ReservationTableData = Doing
    End Function
    ''' <summary>
    ''' A blank or whitespace string stores NULL; any other string is parsed by Convert.ToDateTime
    ''' using the current culture. A parse or database error is caught and returns False, and only
    ''' R_EndTime is changed.
    ''' </summary>
    Public Shared Function RecordingTimeOut_ReservationTableData(ByVal R_ID As String, ByVal R_EndTimeFunction As String) As Boolean


        Dim dt As New DataTable
        Dim con As New SqlConnection(ConStr)
        Dim Doing As Boolean = False
        Try
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandText = " UPDATE    TableReservation SET  R_EndTime=@R_EndTime WHERE     (R_ID = @R_ID)"
            If R_EndTimeFunction.Trim.Length > 0 Then
                cmd.Parameters.AddWithValue("@R_EndTime", Convert.ToDateTime(R_EndTimeFunction))
            Else
                cmd.Parameters.AddWithValue("@R_EndTime", DBNull.Value)

            End If
            cmd.Parameters.AddWithValue("@R_ID", R_ID)
            con.Open()
            cmd.ExecuteNonQuery()
            Doing = True
            con.Close()
        Catch ex As Exception
            con.Close()
        End Try

        Return Doing
    End Function
    ''' <summary>
    ''' True only when the row exists and its R_EndTime is NULL. An unknown R_ID makes ExecuteScalar
    ''' return Nothing, which IsDBNull does not count as DBNull, so the result is False. Errors also
    ''' give False.
    ''' </summary>
    Public Shared Function CheckingIfTheLogOutBefore_ReservationTableData(ByVal R_ID As Object) As Boolean

        Dim dt As New DataTable
        Dim con As New SqlConnection(ConStr)
        Dim Doing As Boolean = False
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandText = "  SELECT  R_EndTime  FROM TableReservation WHERE     (R_ID = @R_ID)"
        cmd.Parameters.AddWithValue("@R_ID", R_ID)
        Try
            con.Open()
            If IsDBNull(cmd.ExecuteScalar) = True Then
                Doing = True
            End If

        Catch ex As Exception

        Finally
            con.Close()
        End Try

        Return Doing
    End Function
    ''' <summary>
    ''' Keeps only available per-hour tables that have an end time. Fill opens and closes the
    ''' connection, and errors reach the caller.
    ''' </summary>
    Public Shared Function ReturnAllInformationAboutEndingTimeOfReservationTables() As DataTable

        Dim dt As New DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim adp As New SqlDataAdapter
        cmd.Connection = con
        ' End times are written from the application clock but compared here against the server's
        ' NOW(). RemaederMinutes is the total number of minutes left, as text, and is negative once
        ' the end time has passed: 1 h 25 min yields the string "85".
        cmd.CommandText = " SELECT   R_IsConnectedToPort,  R_ID, R_Name, R_EndTime, R_CodeOpenTable, R_CodeCloseTable, R_TableNumber, CONVERT(varchar(20), DATEDIFF(minute, { fn NOW() }, R_EndTime))  AS RemaederMinutes  FROM TableReservation  WHERE     (R_IsPerHour = 1) AND (R_EndTime IS NOT NULL) AND (R_IsAvailable = 1)"
        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt

    End Function
End Class
