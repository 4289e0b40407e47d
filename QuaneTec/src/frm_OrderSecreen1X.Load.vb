Partial Public Class frm_OrderSecreen1X
    ''' <summary>
    ''' As the other order screens load: the shift's time window, this screen's place and keys from
    ''' its Screens row (screen 1), table mode from setting 87, then the first page of orders.
    ''' </summary>
    Private Sub frmOrderSecreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Times are compared as HH:mm:ss text. Before StartTime the shift began yesterday. With
        ' StartTime "06:00" at 02:30, "02:30:00" < "06:00:00", so the window runs from yesterday
        ' 06:00 to today's EndTime.
        If DateTime.Now.ToString("HH:mm:ss") > "00:00:00" And DateTime.Now.ToString("HH:mm:ss") < StartTime + ":00" Then
            FromDate = CDate(DateAdd(DateInterval.Day, -1, DateTime.Now).ToString("yyyy/MM/dd") + " " + StartTime)
            ToDate = CDate(DateTime.Now.ToString("yyyy/MM/dd") + " " + EndTime)
        ElseIf StartTime <> "00:00" Then
            ' Otherwise, a shift that does not start at midnight ends at EndTime tomorrow.
            ToDate = CDate(DateAdd(DateInterval.Day, 1, DateTime.Now).ToString("yyyy/MM/dd") + " " + EndTime)
            FromDate = CDate(DateTime.Now.ToString("yyyy/MM/dd") + " " + StartTime)
        Else
            ' A shift starting at midnight lies wholly within the current day.
            ToDate = CDate(DateTime.Now.ToString("yyyy/MM/dd") + " " + EndTime)
            FromDate = CDate(DateTime.Now.ToString("yyyy/MM/dd") + " " + StartTime)
        End If

        Dim dt1 As DataTable = POSBuissnes.ScreensSettings.GetScrrensSettings("SELECT ScreenX,ScreenY,MoveNext,MovePrev,DisplayOrderNo,Position5 FROM Screens WHERE ScreenNo = 1")
        Dim scrX As Integer = 0
        Dim scrY As Integer = 0
        If dt1.Rows.Count > 0 Then
            scrX = dt1.Rows(0)("ScreenX").ToString()
            scrY = dt1.Rows(0)("ScreenY").ToString()
            KeyStr = dt1.Rows(0)("MoveNext").ToString()
            Key1Str = dt1.Rows(0)("MovePrev").ToString()
            Key2Str = dt1.Rows(0)("Position5").ToString()
        End If
        Me.Location = New System.Drawing.Point(scrX, scrY)

        Dim arr As String() = POSBuissnes.programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        ' Setting 87 equal to 1 gives WithTable 0, which selects the WithOutTables query
        ' functions. Any other value selects the WithTables ones.
        WithTable = If(arr(87) = 1, 0, 1)

        ' WithTable must be set before these calls, as both branch on it. btnExecute_Click then
        ' replaces the invoice list in ds with the first page of orders.
        btnFirstTimeExecute_Click()
        lblTimeEnd1.Text = "00:00:00"
        mintPageSize = 8
        btnExecute_Click()
        ' MaxAllRow takes the line count of the first panel's grid.
        MaxAllRow = dgvOrderNo1.RowCount
    End Sub
End Class
