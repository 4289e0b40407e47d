' Reads the TableReservation table. One function reports whether a given reservation row is billed
' per hour; the other reports whether the table holds any rows at all. Exceptions are
' debug-printed and the function then returns False by default.
Imports System.Data.SqlClient
Imports POSDataAccess.SharedModule
Public Class TableReservationDataAccess

    ''' <summary>
    ''' The table number is matched against R_ID. A missing row or NULL flag leaves the result
    ''' False.
    ''' </summary>
    Public Shared Function IsTableHasTimer(ByVal nTableNumber As Integer) As Boolean

        Dim conn As New SqlConnection(ConStr)
        Dim isPerHour As Boolean = False
        Dim sql As String = ""

        Try
            sql = "SELECT R_IsPerHour FROM TableReservation WHERE R_ID =@tableNumber"

            Using cmd As SqlCommand = New SqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@tableNumber", nTableNumber)
                conn.Open()
                Dim result As Object = cmd.ExecuteScalar()
                If result IsNot Nothing AndAlso Not IsDBNull(result) Then
                    isPerHour = Convert.ToBoolean(result)
                End If
                Return isPerHour
            End Using


        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' True when TableReservation has at least one row, whatever its contents.
    ''' </summary>
    Public Shared Function IsTableReservationUsed() As Boolean

        Dim conn As New SqlConnection(ConStr)
        Dim _TableCount As Integer = 0
        Dim sql As String = ""

        Try
            sql = "SELECT ISNULL(COUNT(*),0) FROM TableReservation"

            Using cmd As SqlCommand = New SqlCommand(sql, conn)
                conn.Open()
                _TableCount = cmd.ExecuteScalar()

                Return (_TableCount > 0)
            End Using


        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            conn.Dispose()
        End Try
    End Function
End Class
