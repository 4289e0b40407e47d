' Exposes reservation-table operations as shared functions; all except OpenAndClosePort pass their
' arguments unchanged to ReservationTablesDataAcces and return its result, adding no checks of
' their own. OpenAndClosePort instead sends a text message over mySerialPort, opening the port
' only for that one write.
Imports POSDataAccess

Public Class ReservationTables
    Shared Function Get_AllReservationTables(Optional ByVal ShowAvailableJust As Boolean = False) As DataTable
        Return ReservationTablesDataAcces.Get_AllReservationTables(ShowAvailableJust)
    End Function

    Shared Function Get_CountOfR_Rooms() As Integer
        Return ReservationTablesDataAcces.Get_CountOfR_Rooms()
    End Function
    Shared Function Get_ReservationTableInformation(ByVal R_ID) As DataTable
        Return ReservationTablesDataAcces.Get_ReservationTableInformation(R_ID)
    End Function
    ''' <summary>
    ''' Omitted optional arguments reach the data layer as 0, False and empty strings, not as nulls.
    ''' </summary>
    Shared Function Update_ReservationTableData(ByVal R_ID As String, Optional ByVal R_TimeOfReservation As Integer = 0,
                                                Optional ByVal R_IsUsed As Boolean = False, Optional ByVal C_Name As String = "",
                                                Optional ByVal C_ID As String = "") As Boolean
        Return ReservationTablesDataAcces.Update_ReservationTableData(R_ID, R_TimeOfReservation, R_IsUsed, C_Name, C_ID)
    End Function
    Shared Function CheckingIfTheLogOutBefore_ReservationTableData(ByVal R_ID) As Boolean
        Return ReservationTablesDataAcces.CheckingIfTheLogOutBefore_ReservationTableData(R_ID)
    End Function
    ''' <summary>
    ''' Returns True when the message was written; any exception while opening or writing yields
    ''' False instead of propagating.
    ''' </summary>
    Shared Function OpenAndClosePort(ByVal sMessage As String) As Boolean
        Dim bOutput = True

        Try
            ' Any open state left from before is closed first, so each call starts with its own
            ' Open.
            If (mySerialPort.IsOpen) Then
                mySerialPort.Close()
            End If
            mySerialPort.Open()
            mySerialPort.Write(sMessage) 'Send DATA
            If (mySerialPort.IsOpen) Then
                mySerialPort.Close()

            End If

        Catch ex As Exception
            ' The port is closed on failure too, so a failed write does not leave it held open.
            If (mySerialPort.IsOpen) Then
                mySerialPort.Close()
            End If

            bOutput = False
        End Try
        Return bOutput
    End Function
    Shared Function ReturnAllInformationAboutEndingTimeOfReservationTables() As DataTable
        Return ReservationTablesDataAcces.ReturnAllInformationAboutEndingTimeOfReservationTables()
    End Function
    Shared Function RecordingTimeOut_ReservationTableData(ByVal R_ID, ByVal R_EndTime) As Boolean
        Return ReservationTablesDataAcces.RecordingTimeOut_ReservationTableData(R_ID, R_EndTime)
    End Function
End Class
