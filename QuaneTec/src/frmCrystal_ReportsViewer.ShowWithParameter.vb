Partial Class frmCrystal_ReportsViewer
    ''' <summary>
    ''' Binds the table to the layout Rpt\ReportName.rpt, with the period where the layout takes
    ''' one, and shows the viewer.
    ''' </summary>
    Public Sub ShowWithParameter(ByVal ReportName As String, Optional ByVal StartDate As String = "", Optional ByVal EndDate As String = "", Optional ByVal StartTime As String = "", Optional ByVal EndTime As String = "", Optional ByVal dt As DataTable = Nothing)
        PrintPreview(ReportName, StartDate, EndDate, StartTime, EndTime) = dt
        ShowDialog()
    End Sub
End Class
