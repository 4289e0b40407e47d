''' <summary>
''' Thin pass-through layer: both shared methods forward their arguments unchanged to the matching
''' POSDataAccess.ScrrensSettingsDA method and return its result as is, without validating or
''' converting the string-typed screen fields.
''' </summary>
Public Class ScrrensSettings
    Public Shared Function GetScrrensSettings(PrvStr As String) As DataTable
        Return POSDataAccess.ScrrensSettingsDA.GetScrrensSettings(PrvStr)
    End Function
    Public Shared Function UpdateScrrensSettings(ScreenNo As String, ScreenDesc As String, ScreenX As String, ScreenY As String, ScreenActive As String, MoveNext As String, MovePrev As String, Position5 As String) As Object
        Return POSDataAccess.ScrrensSettingsDA.UpdateScrrensSettings(ScreenNo, ScreenDesc, ScreenX, ScreenY, ScreenActive, MoveNext, MovePrev, Position5)
    End Function
End Class
