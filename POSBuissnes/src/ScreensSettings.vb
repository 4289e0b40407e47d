' Passes screen-layout settings between callers and the data layer. It reads all settings, updates
' one screen's position, navigation and activation values for a point, and looks up activation or
' coordinates.
Imports POSDataAccess.ScreensSettingsDA

Public Class ScreensSettings
    Public Shared Function GetScrrensSettings(ByVal PrvStr As String) As DataTable
        Return POSDataAccess.ScreensSettingsDA.GetScrrensSettings(PrvStr)
    End Function
    ''' <summary>
    ''' Coordinates and flags travel as strings in declared order, and only PointId is an Integer.
    ''' No return type is declared here or on GetScreensActivation, so both results are Object.
    ''' </summary>
    Public Shared Function UpdateScrrensSettings(ByVal ScreenNo As String, ScreenDesc As String, ByVal ScreenX As String, ByVal ScreenY As String, ByVal ScreenActive As String, ByVal MoveNext As String, ByVal MovePrev As String, ByVal Position5 As String, ByVal PointId As Integer)
        Return POSDataAccess.ScreensSettingsDA.UpdateScrrensSettings(ScreenNo, ScreenDesc, ScreenX, ScreenY, ScreenActive, MoveNext, MovePrev, Position5, PointId)
    End Function
    Public Shared Function GetScreensActivation(PointId As Integer)
        Return POSDataAccess.ScreensSettingsDA.GetScreensActivation(PointId)
    End Function
    Public Shared Function GetCoordinatesScreen(ByVal ScreenName As String) As DataTable
        Return POSDataAccess.ScreensSettingsDA.GetCoordinatesScreen(ScreenName)
    End Function
End Class
