' Sets up the sixth order screen when it opens and keeps its elapsed-time labels ticking. Load
' first derives the FromDate and ToDate window from StartTime and EndTime. It then places the form
' and reads its key strings from the screen 6 row of Screens, and picks WithTable from program
' setting 87. Finally it fills dgvOrderNo1 from the first order in ds, with the item rows coming
' back in ds2. getCount runs a query over the same window and WithTable choice and returns the row
' count left in ds2. Timer1_Tick recomputes up to eight "time since" labels on each tick and turns
' any that reach 20 minutes red.
Imports POSBuissnes
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.Data
Partial Public Class frm_OrderSecreen6X
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs once when the form loads. The steps run in this order because the fill loop at the end
    ''' needs the date window, WithTable, and the state left by btnFirstTimeExecute_Click.
    ''' </summary>
    Private Sub frmOrderSecreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Both sides are compared as text, which orders correctly only because both are
        ' zero-padded 24-hour "HH:mm:ss". Before StartTime the business day began
        ' yesterday. With StartTime "06:00", at 03:15:00 the window runs from yesterday 06:00 to
        ' today at EndTime.
        If Now.ToString("HH:mm:ss") > "00:00:00" And Now.ToString("HH:mm:ss") < StartTime & ":00" Then
            FromDate = DateAdd(DateInterval.Day, -1, Now).ToString("yyyy/MM/dd") & " " & StartTime
            ToDate = Now.ToString("yyyy/MM/dd") & " " & EndTime
        ElseIf StartTime <> "00:00" Then
            ' Case for a time after StartTime, when StartTime is not midnight. The window opens
            ' today at StartTime and closes tomorrow at EndTime. With StartTime "06:00" at 14:00,
            ' it runs from today 06:00 to tomorrow at EndTime.
            ToDate = DateAdd(DateInterval.Day, 1, Now).ToString("yyyy/MM/dd") & " " & EndTime
            FromDate = Now.ToString("yyyy/MM/dd") & " " & StartTime
        Else
            ' Case for StartTime "00:00". The first test can never be true then, since nothing is
            ' both above and below "00:00:00", so the business day is the calendar day and both
            ' ends fall on today.
            ToDate = Now.ToString("yyyy/MM/dd") & " " & EndTime
            FromDate = Now.ToString("yyyy/MM/dd") & " " & StartTime

        End If

        Timer2.Enabled = True
        Dim RetPos As DataTable
        ' The one row for screen 6 gives the form position, three key strings and the
        ' DisplayOrderNo pass count used by the loop below.
        RetPos = ScreensSettings.GetScrrensSettings("SELECT ScreenX,ScreenY,MoveNext,MovePrev,DisplayOrderNo,Position5 FROM Screens WHERE ScreenNo = 6")
        Dim CrntLocX As Integer
        Dim CrntLocY As Integer

        If RetPos.Rows.Count > 0 Then
            ' The cell text is converted to Integer implicitly, so ScreenX and ScreenY must hold
            ' whole numbers.
            CrntLocX = RetPos.Rows(0).Item("ScreenX").ToString
            CrntLocY = RetPos.Rows(0).Item("ScreenY").ToString
            ' The key strings are only assigned when the settings row exists. With no row they
            ' keep whatever values they already had.
            KeyStr = RetPos.Rows(0).Item("MoveNext").ToString
            Key1Str = RetPos.Rows(0).Item("MovePrev").ToString
            Key2Str = RetPos.Rows(0).Item("Position5").ToString
        Else
            ' With no settings row the form goes to the screen origin.
            CrntLocX = 0
            CrntLocY = 0
        End If

        Location = New Point(CrntLocX, CrntLocY)

        Dim retVa() As String

        ' retVa holds every program setting for this point, company and branch. Only index 87 is
        ' used here.
        retVa = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        ' A setting of 1 gives WithTable 0, and any other value gives 1. getCount uses WithTable
        ' to choose between the WithTables and WithOutTables query functions.
        If retVa(87) = 1 Then

            WithTable = 0
        Else
            WithTable = 1
        End If
        ' Called before the fill loop below, which reads ds and dgvOrderNo1.
        btnFirstTimeExecute_Click()
        ' Resets the first elapsed label before Timer1 computes it again.
        lblTimeEnd1.Text = "00:00:00"

        ' Val returns 0 for blank or non-numeric text, so a missing or invalid DisplayOrderNo
        ' skips the loop entirely. A value of 3 runs the block three times.
        If RetPos.Rows.Count > 0 AndAlso Val(RetPos.Rows(0).Item("DisplayOrderNo").ToString) > 0 Then

            For i = 0 To Val(RetPos.Rows(0).Item("DisplayOrderNo").ToString) - 1
                ' Each pass reads the first row of ds.Tables(0). Column 0 is the order or invoice
                ' number, and column 5 is the table number.
                If ds.Tables(0).Rows.Count > 0 Then
                    ' A Tag of 0 counts SlaveInv lines by Inv_No. Any other Tag counts
                    ' TempSlaveTable lines by order number and table. Both counts keep only
                    ' subcategories whose Secondary_Printer is screen 6.
                    If dgvOrderNo1.Tag = 0 Then
                        MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND Inv_No = " & ds.Tables(0).Rows(0).Item(0))
                    Else
                        MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND order_no = " & ds.Tables(0).Rows(0).Item(0) & " AND Table_No = " & ds.Tables(0).Rows(0).Item(5))
                    End If
                    ' The items are reloaded only when the grid already shows rows and its count
                    ' differs from MaxAllRow. An empty grid, or one that already matches, falls
                    ' through to the paging path instead.
                    If dgvOrderNo1.RowCount <> MaxAllRow And dgvOrderNo1.RowCount <> 0 Then
                        If dgvOrderNo1.Tag = 0 Then
                            ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND Inv_No = " & ds.Tables(0).Rows(0).Item(0) & " ORDER BY SubCategories.Sub_Cat_ID ", False)
                        Else
                            ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND TempSlaveTable.Table_No = " & ds.Tables(0).Rows(0).Item(5) & " AND TempSlaveTable.Order_No = " & ds.Tables(0).Rows(0).Item(0) & "  ORDER BY SubCategories.Sub_Cat_ID ", False)
                        End If
                        If ds2.Tables(0).Rows.Count > 0 Then
                            ' Trims the reloaded rows from the top. With 20 rows, MaxViewRow 8 and
                            ' 5 grid rows, the difference is 7, and j runs 0 through 7, so 8 rows
                            ' are deleted before binding.
                            If ds2.Tables(0).Rows.Count - MaxViewRow - dgvOrderNo1.RowCount > 0 Then
                                For j = 0 To ds2.Tables(0).Rows.Count - MaxViewRow - dgvOrderNo1.RowCount
                                    ds2.Tables(0).Rows(j).Delete()
                                Next j
                            End If
                            ' The grid is bound straight to ds2.Tables(0), so it shows whatever
                            ' that table holds after the deletes.
                            dgvOrderNo1.DataSource = ds2.Tables(0)
                        Else
                            ' When the reload finds no rows, the page size is set to 8 and
                            ' btnExecute_Click refills the grid. MaxAllRow then takes the grid's
                            ' row count, so the next pass compares against what is shown.
                            mintPageSize = Integer.Parse(8)
                            btnExecute_Click()
                            MaxAllRow = dgvOrderNo1.RowCount
                        End If
                    Else
                        mintPageSize = Integer.Parse(8)
                        btnExecute_Click()
                        MaxAllRow = dgvOrderNo1.RowCount
                    End If
                Else
                    mintPageSize = Integer.Parse(8)
                    btnExecute_Click()
                    MaxAllRow = dgvOrderNo1.RowCount
                End If
            Next i
        End If

    End Sub


    ''' <summary>
    ''' Lists invoice numbers in the FromDate to ToDate window that are flagged ReturnToOrderScreen6
    ''' = 1, and returns how many there are. getCount reads its result from ds2, the same field Load
    ''' binds to dgvOrderNo1.
    ''' </summary>
    Private Function getCount() As Integer
        Dim iCount As Integer
        Try
            If WithTable = 1 Then
                ExecuteSlaveQuery("SELECT Invoice_No FROM GetScreenOrder6WithTables (0,@FromDate ,@ToDate) WHERE ReturnToOrderScreen6 = 1 ORDER BY Sell_Time DESC", True)
            Else
                ExecuteSlaveQuery("SELECT Invoice_No FROM GetScreenOrder6WithOutTables (0,@FromDate ,@ToDate) WHERE ReturnToOrderScreen6 = 1 ORDER BY Sell_Time DESC", True)
            End If
        Catch ex As Exception
            ' Any failure in the query makes the count 0 rather than raising an error.
            Return 0
        End Try
        iCount = 0
        ' If ds2 holds no table, the count stays 0.
        If ds2.Tables.Count > 0 Then iCount = ds2.Tables(0).Rows.Count

        Return iCount

    End Function


    ''' <summary>
    ''' For each of the eight slots whose lblTimeEnd label is visible, shows the time elapsed since
    ''' the clock time in lblTimer.Text. The label's Tag holds the date that start time belongs to.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        If lblTimeEnd1.Visible = True Then
            If CDate(lblTimer1.Tag) <> Now.Date Then
                ' When the Tag date is not today, 24 hours are added. A start of 23:50:00 with now
                ' at 00:05:30 gives TimeSpan(1, -45, 30), which normalises to 00:15:30.
                lblTimeEnd1.Text = New TimeSpan(DateTime.Now.Hour + 24 - CDate(DateTime.Now.ToShortDateString & " " & lblTimer1.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer1.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer1.Text).Second).ToString
            Else
                ' For a start on the same day, a start of 10:40:15 with now at 11:05:10 gives
                ' TimeSpan(1, -35, -5), which is 00:24:55. That is at least 20 minutes, so the
                ' label turns red.
                lblTimeEnd1.Text = New TimeSpan(DateTime.Now.Hour - CDate(DateTime.Now.ToShortDateString & " " & lblTimer1.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer1.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer1.Text).Second).ToString
            End If
            ' The elapsed text is parsed back as a span. Red means at least 20 minutes, so
            ' "00:20:00" turns red and "00:19:59" stays black.
            If TimeSpan.Parse(lblTimeEnd1.Text).TotalMinutes >= 20 Then
                lblTimeEnd1.ForeColor = Color.Red
            Else
                lblTimeEnd1.ForeColor = Color.Black
            End If
        End If
        ' Slots 2 to 8 repeat slot 1 exactly, each with its own lblTimer and lblTimeEnd pair and
        ' the same 20-minute threshold.
        If lblTimeEnd2.Visible = True Then
            If CDate(lblTimer2.Tag) <> Now.Date Then
                lblTimeEnd2.Text = New TimeSpan(DateTime.Now.Hour + 24 - CDate(DateTime.Now.ToShortDateString & " " & lblTimer2.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer2.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer2.Text).Second).ToString
            Else
                lblTimeEnd2.Text = New TimeSpan(DateTime.Now.Hour - CDate(DateTime.Now.ToShortDateString & " " & lblTimer2.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer2.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer2.Text).Second).ToString
            End If

            If TimeSpan.Parse(lblTimeEnd2.Text).TotalMinutes >= 20 Then
                lblTimeEnd2.ForeColor = Color.Red
            Else
                lblTimeEnd2.ForeColor = Color.Black
            End If
        End If
        If lblTimeEnd3.Visible = True Then
            If CDate(lblTimer3.Tag) <> Now.Date Then
                lblTimeEnd3.Text = New TimeSpan(DateTime.Now.Hour + 24 - CDate(DateTime.Now.ToShortDateString & " " & lblTimer3.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer3.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer3.Text).Second).ToString
            Else
                lblTimeEnd3.Text = New TimeSpan(DateTime.Now.Hour - CDate(DateTime.Now.ToShortDateString & " " & lblTimer3.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer3.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer3.Text).Second).ToString
            End If
            If TimeSpan.Parse(lblTimeEnd3.Text).TotalMinutes >= 20 Then
                lblTimeEnd3.ForeColor = Color.Red
            Else
                lblTimeEnd3.ForeColor = Color.Black
            End If
        End If
        If lblTimeEnd4.Visible = True Then
            If CDate(lblTimer4.Tag) <> Now.Date Then
                lblTimeEnd4.Text = New TimeSpan(DateTime.Now.Hour + 24 - CDate(DateTime.Now.ToShortDateString & " " & lblTimer4.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer4.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer4.Text).Second).ToString
            Else
                lblTimeEnd4.Text = New TimeSpan(DateTime.Now.Hour - CDate(DateTime.Now.ToShortDateString & " " & lblTimer4.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer4.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer4.Text).Second).ToString
            End If
            If TimeSpan.Parse(lblTimeEnd4.Text).TotalMinutes >= 20 Then
                lblTimeEnd4.ForeColor = Color.Red
            Else
                lblTimeEnd4.ForeColor = Color.Black
            End If
        End If
        If lblTimeEnd5.Visible = True Then
            If CDate(lblTimer5.Tag) <> Now.Date Then
                lblTimeEnd5.Text = New TimeSpan(DateTime.Now.Hour + 24 - CDate(DateTime.Now.ToShortDateString & " " & lblTimer5.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer5.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer5.Text).Second).ToString
            Else
                lblTimeEnd5.Text = New TimeSpan(DateTime.Now.Hour - CDate(DateTime.Now.ToShortDateString & " " & lblTimer5.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer5.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer5.Text).Second).ToString
            End If
            If TimeSpan.Parse(lblTimeEnd5.Text).TotalMinutes >= 20 Then
                lblTimeEnd5.ForeColor = Color.Red
            Else
                lblTimeEnd5.ForeColor = Color.Black
            End If
        End If
        If lblTimeEnd6.Visible = True Then
            If CDate(lblTimer6.Tag) <> Now.Date Then
                lblTimeEnd6.Text = New TimeSpan(DateTime.Now.Hour + 24 - CDate(DateTime.Now.ToShortDateString & " " & lblTimer6.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer6.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer6.Text).Second).ToString
            Else
                lblTimeEnd6.Text = New TimeSpan(DateTime.Now.Hour - CDate(DateTime.Now.ToShortDateString & " " & lblTimer6.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer6.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer6.Text).Second).ToString
            End If
            If TimeSpan.Parse(lblTimeEnd6.Text).TotalMinutes >= 20 Then
                lblTimeEnd6.ForeColor = Color.Red
            Else
                lblTimeEnd6.ForeColor = Color.Black
            End If
        End If
        If lblTimeEnd7.Visible = True Then
            If CDate(lblTimer7.Tag) <> Now.Date Then
                lblTimeEnd7.Text = New TimeSpan(DateTime.Now.Hour + 24 - CDate(DateTime.Now.ToShortDateString & " " & lblTimer7.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer7.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer7.Text).Second).ToString
            Else
                lblTimeEnd7.Text = New TimeSpan(DateTime.Now.Hour - CDate(DateTime.Now.ToShortDateString & " " & lblTimer7.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer7.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer7.Text).Second).ToString
            End If
            If TimeSpan.Parse(lblTimeEnd7.Text).TotalMinutes >= 20 Then
                lblTimeEnd7.ForeColor = Color.Red
            Else
                lblTimeEnd7.ForeColor = Color.Black
            End If
        End If
        ' The last slot, which follows the same overnight rule and red threshold as the others.
        If lblTimeEnd8.Visible = True Then

            If CDate(lblTimer8.Tag) <> Now.Date Then
                lblTimeEnd8.Text = New TimeSpan(DateTime.Now.Hour + 24 - CDate(DateTime.Now.ToShortDateString & " " & lblTimer8.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer8.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer8.Text).Second).ToString
            Else
                lblTimeEnd8.Text = New TimeSpan(DateTime.Now.Hour - CDate(DateTime.Now.ToShortDateString & " " & lblTimer8.Text).Hour, DateTime.Now.Minute - CDate(Date.Now.ToShortDateString & " " & lblTimer8.Text).Minute, DateTime.Now.Second - CDate(Date.Now.ToShortDateString & " " & lblTimer8.Text).Second).ToString
            End If

            If TimeSpan.Parse(lblTimeEnd8.Text).TotalMinutes >= 20 Then
                lblTimeEnd8.ForeColor = Color.Red
            Else
                lblTimeEnd8.ForeColor = Color.Black
            End If
        End If

    End Sub

    ''' <summary>
    ''' The Paint handler has an empty body, so the panel paints as it would with no handler.
    ''' </summary>
    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub


End Class
