' Reads and writes rows of the Screens table with inline SQL text commands instead of stored
' procedures. Each method makes its own connection from ConStr. Reads fill a DataTable through
' SqlDataAdapter, and the update runs ExecuteNonQuery. GetScreensActivation joins Screens to
' Points_Informations through ScreenPoints to list the active screens for one point. Read failures
' are printed to debug output and return the table as filled so far, while update failures are
' rethrown.
Imports System.Data.SqlClient

Public Class ScreensSettingsDA
    ''' <summary>
    ''' CommandType defaults to Text, so PrvStr is executed exactly as given. Exceptions from Fill
    ''' reach the caller.
    ''' </summary>
    Public Shared Function GetScrrensSettings(ByVal PrvStr As String) As DataTable

        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _ErrorReturn As Boolean = False
        Dim _DataTable As New DataTable
        Dim _DataAdapter As New SqlDataAdapter

        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandText = PrvStr
        _DataAdapter.SelectCommand = _DBCommand
        _DataAdapter.Fill(_DataTable)
        Return _DataTable


    End Function
    ''' <summary>
    ''' SqlClient binds named parameters by name, so the order of the AddWithValue calls does not
    ''' matter. The function yields Nothing.
    ''' </summary>
    Public Shared Function UpdateScrrensSettings(ByVal ScreenNo As String, ByVal ScreenDesc As String, ByVal ScreenX As String, ByVal ScreenY As String, ByVal ScreenActive As String, ByVal MoveNext As String, ByVal MovePrev As String, ByVal Position5 As String, PointId As Integer)

        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand

        _DBCommand.Connection = _DBConnection
        ' If no row has the given ScreenNo, nothing is changed and no error is raised.
        _DBCommand.CommandText = " UPDATE Screens  SET ScreenDesc = @ScreenDesc, ScreenX = @ScreenX, ScreenY = @ScreenY, ScreenActive = @ScreenActive, MoveNext = @MoveNext, MovePrev = @MovePrev, Position5 = @Position5, Point = @PointId WHERE (ScreenNo = @ScreenNo)"
        _DBCommand.Parameters.AddWithValue("@ScreenDesc", ScreenDesc)
        _DBCommand.Parameters.AddWithValue("@ScreenX", ScreenX)
        _DBCommand.Parameters.AddWithValue("@ScreenY", ScreenY)
        _DBCommand.Parameters.AddWithValue("@ScreenActive", ScreenActive)
        _DBCommand.Parameters.AddWithValue("@ScreenNo", ScreenNo)
        _DBCommand.Parameters.AddWithValue("@MoveNext", MoveNext)
        _DBCommand.Parameters.AddWithValue("@MovePrev", MovePrev)
        _DBCommand.Parameters.AddWithValue("@Position5", Position5)
        _DBCommand.Parameters.AddWithValue("@PointId", PointId)
        Try
            _DBConnection.Open()
            _DBCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its stack intact, and Finally still
            ' closes the connection.
            Throw
        Finally
            If _DBConnection.State = ConnectionState.Open Then _DBConnection.Close()

        End Try

    End Function

    Public Shared Function GetScreensActivation(ByVal PointId As Integer)
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _DataAdapter As New SqlDataAdapter
        Dim _DataTable As New DataTable
        Try

            _DBCommand.Connection = _DBConnection
            _DBCommand.CommandText = "SELECT  S.ScreenNo, S.ScreenDesc, S.ScreenX, S.ScreenY, S.ScreenForm, S.ScreenActive, S.MoveNext, S.MovePrev, S.DisplayOrderNo, S.Position5 FROM Screens S, ScreenPoints Sp, Points_Informations P WHERE S.ScreenActive = @active AND P.Point_id = @PointId AND S.ScreenNo = Sp.Screen_id AND P.Point_id = Sp.Point_id"
            ' True is sent as bit 1, so only screens flagged active are returned. They must also
            ' be linked to PointId through ScreenPoints.
            _DBCommand.Parameters.AddWithValue("@active", True)
            _DBCommand.Parameters.AddWithValue("@PointId", PointId)

            _DataAdapter.SelectCommand = _DBCommand
            _DataAdapter.Fill(_DataTable)
            ' The Finally block runs before this Return completes.
            Return _DataTable

        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            ' Fill has already closed the connection it opened, and Close on a closed connection
            ' does nothing.
            _DBConnection.Close()
        End Try
        ' This is reached only after a failure, and the function then returns the table as filled so far.
        Debug.Print(_DataTable.Rows.Count)
        Return _DataTable

    End Function
    ''' <summary>
    ''' Returns every row whose ScreenForm matches, so it can be more than one. The table is empty
    ''' when nothing matches or the query fails.
    ''' </summary>
    Public Shared Function GetCoordinatesScreen(ByVal ScreenName As String)
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _DataAdapter As New SqlDataAdapter
        Dim _DataTable As New DataTable
        Try

            _DBCommand.Connection = _DBConnection
            _DBCommand.CommandText = "SELECT ScreenX,ScreenY FROM screens WHERE ScreenForm = @ScreenForm "
            _DBCommand.Parameters.AddWithValue("@ScreenForm", ScreenName)

            _DataAdapter.SelectCommand = _DBCommand
            _DataAdapter.Fill(_DataTable)


        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            _DBConnection.Close()
        End Try

        ' Assigning to the function name sets the value the function returns.
        GetCoordinatesScreen = _DataTable
    End Function
End Class
