' Reads and updates rows of the Screens table in SQL Server through ADO.NET, with each call
' opening its own connection built from ConStr(False). The read runs whatever SQL text the caller
' passes and returns the rows as a DataTable. The update writes every screen column for one
' ScreenNo using named parameters. Neither method keeps shared state.
Imports System.Data.SqlClient
Public Class ScrrensSettingsDA
    Public Shared Function GetScrrensSettings(PrvStr As String) As DataTable
        Dim myConnection As New SqlClient.SqlConnection(ConStr(False))
        Dim myCommand As New SqlClient.SqlCommand
        Dim myCount As Boolean = False
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter

        myCommand.Connection = myConnection
        myCommand.CommandText = PrvStr
        da.SelectCommand = myCommand
        ' Fill opens the closed connection itself and closes it again afterwards, so no explicit
        ' Open is needed here; the caller supplies the whole statement.
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' An update that fails reaches the caller as its exception; the result is always Nothing. An
    ''' unknown ScreenNo updates nothing.
    ''' </summary>
    Public Shared Function UpdateScrrensSettings(ScreenNo As String, ScreenDesc As String, ScreenX As String, ScreenY As String, ScreenActive As String, MoveNext As String, MovePrev As String, Position5 As String)
        Dim myConnection As New SqlConnection(ConStr(False))
        Dim myCommand As New SqlCommand
        myCommand.Connection = myConnection
        ' Parameters bind by name, so the order of the AddWithValue calls below need not match the
        ' SQL; each value goes as a string because all arguments are String.
        myCommand.CommandText = " UPDATE Screens SET ScreenDesc = @ScreenDesc, ScreenX = @ScreenX, ScreenY = @ScreenY, ScreenActive = @ScreenActive, MoveNext = @MoveNext, MovePrev = @MovePrev, Position5 = @Position5 WHERE (ScreenNo = @ScreenNo)"
        myCommand.Parameters.AddWithValue("@ScreenDesc", ScreenDesc)
        myCommand.Parameters.AddWithValue("@ScreenX", ScreenX)
        myCommand.Parameters.AddWithValue("@ScreenY", ScreenY)
        myCommand.Parameters.AddWithValue("@ScreenActive", ScreenActive)
        myCommand.Parameters.AddWithValue("@ScreenNo", ScreenNo)
        myCommand.Parameters.AddWithValue("@MoveNext", MoveNext)
        myCommand.Parameters.AddWithValue("@MovePrev", MovePrev)
        myCommand.Parameters.AddWithValue("@Position5", Position5)


        Try
            myConnection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            ' The state check skips Close when Open itself threw, and Finally runs on both success
            ' and rethrow.
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
        End Try
    End Function

End Class
