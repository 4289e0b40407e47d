''' <summary>
''' Passes per-POS open and close point requests straight to POSDataAccess.OpenAndClosePointData,
''' adding no validation or state of its own. Each shared method forwards its arguments unchanged
''' and returns whatever the data layer returns.
''' </summary>
Public Class OpenAndClosePoint

    ''' <summary>
    ''' There is no As clause, so the result is typed as Object, and callers get the data layer's
    ''' value as is. ModifyOpenAndClosePoint is the same.
    ''' </summary>
    Public Shared Function AddOpenAndClosePoint(ByVal POSNo As String, OnDate As Date)
        Return POSDataAccess.OpenAndClosePointData.AddOpenAndClosePoint(POSNo, OnDate)
    End Function
    Public Shared Function ModifyOpenAndClosePoint(ByVal POSNo As String, OnDate As Date)
        Return POSDataAccess.OpenAndClosePointData.ModifyOpenAndClosePoint(POSNo, OnDate)
    End Function

    Public Shared Function GetOpenAndClosePoint(ByVal PosNo As String, OnDate As Date) As DataTable
        Return POSDataAccess.OpenAndClosePointData.GetOpenAndClosePoint(PosNo, OnDate)

    End Function

    Public Shared Function GetAllOpenAndClosePoint() As DataTable
        Return POSDataAccess.OpenAndClosePointData.GetAllOpenAndClosePoint()
    End Function
    Public Shared Function GetOneOpenAndClosePoint(ByVal OnDate As Date) As DataTable
        Return POSDataAccess.OpenAndClosePointData.GetOneOpenAndClosePoint(OnDate)
    End Function
    ''' <summary>
    ''' The POS number is an Integer here, but a String in GetOpenAndClosePoint, so callers must
    ''' convert to match each method.
    ''' </summary>
    Public Shared Function GetLastOpenAndClosePoint(ByVal PosNo As Integer) As DataTable
        Return POSDataAccess.OpenAndClosePointData.GetLastOpenAndClosePoint(PosNo)
    End Function
End Class
