''' <summary>
''' Forwards opening cash amounts, keyed by date and point-of-sale number, to BeginValueData in
''' POSDataAccess for saving, changing and reading. SaveBeginValue and ModifyBeginValue declare no
''' return type, so they hand back the data call's result as Object. The branch variant takes an
''' extra CS string first and passes it through unchanged with the date range.
''' </summary>
Public Class BeginValue
    Public Shared Function SaveBeginValue(ByVal OnDate As Date, ByVal CashValue As Double, ByVal POSNo As Integer)
        Return POSDataAccess.BeginValueData.SaveBeginValue(OnDate, CashValue, POSNo)
    End Function

    Public Shared Function ModifyBeginValue(ByVal OnDate As Date, ByVal CashValue As Double, ByVal POSNo As Integer)
        Return POSDataAccess.BeginValueData.ModifyBeginValue(OnDate, CashValue, POSNo)
    End Function

    Public Shared Function GetBeginValue(ByVal OnDate As Date, ByVal POSNo As Integer) As DataTable
        Return POSDataAccess.BeginValueData.GetBeginValue(OnDate, POSNo)
    End Function
    Public Shared Function GetBeginValueFromDateToDate(ByVal FromDate As Date, ByVal ToDate As Date, ByVal PosNo As Integer) As DataTable
        Return POSDataAccess.BeginValueData.GetBeginValueFromDateToDate(FromDate, ToDate, PosNo)
    End Function
    Public Shared Function GetBeginValueFromDateToDatebranchs(ByVal CS As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal PosNo As Integer) As DataTable
        Return POSDataAccess.BeginValueData.GetBeginValueFromDateToDatebranchs(CS, FromDate, ToDate, PosNo)
    End Function
End Class
