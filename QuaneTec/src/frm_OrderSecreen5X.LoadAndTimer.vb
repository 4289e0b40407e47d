' Runs the order screen numbered 5 from its load handler and a once-a-second style timer handler.
' Load sets the FromDate/ToDate business-day window, places the form and reads its key settings
' from the Screens row for screen 5, chooses table mode, then fills the first order grid.
' WithTable, set during load, decides which database function getCount queries, and ds2 carries
' item or invoice rows between the queries and the grids. Timer1 shows how long each of up to
' eight visible order slots has waited, and it relies on each slot's start time text and date tag
' held in lblTimer1 through lblTimer8.
Imports CrystalDecisions.CrystalReports.Engine
Imports POSBuissnes
Imports System.Drawing.Printing
Imports QuaneTec.ModKitchen
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Partial Public Class frm_OrderSecreen5X
    Inherits System.Windows.Forms.Form


    Private Sub frmOrderSecreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Plain string comparison works only because both sides are zero-padded HH:mm:ss, so
        ' StartTime must be HH:mm. Before the start time, the business day
        ' began yesterday: with StartTime 06:00, a load at 02:15:00 gives yesterday 06:00 to
        ' today's EndTime. Exactly 00:00:00 fails the first test and falls to the Else.
        If DateTime.Now.ToString("HH:mm:ss") > "00:00:00" And DateTime.Now.ToString("HH:mm:ss") < StartTime & ":00" Then
            ' The "/" in these custom formats is replaced by the current culture's date separator,
            ' so the window text follows the machine's settings.
            FromDate = DateAdd(DateInterval.Day, -1, DateTime.Now).ToString("yyyy/MM/dd") & " " & StartTime
            ToDate = DateTime.Now.ToString("yyyy/MM/dd") & " " & EndTime
        Else
            ' When the load comes after the start time and the day does not start at midnight, the
            ' window runs past midnight. With StartTime 06:00 and a load at 14:00, it spans today
            ' 06:00 to tomorrow's EndTime.
            If StartTime <> "00:00" Then
                ToDate = DateAdd(DateInterval.Day, 1, DateTime.Now).ToString("yyyy/MM/dd") & " " & EndTime
                FromDate = DateTime.Now.ToString("yyyy/MM/dd") & " " & StartTime
            Else
                ' A StartTime of 00:00 keeps both ends on today's date.
                ToDate = DateTime.Now.ToString("yyyy/MM/dd") & " " & EndTime
                FromDate = DateTime.Now.ToString("yyyy/MM/dd") & " " & StartTime
            End If
        End If
        Timer2.Enabled = True
        Dim XYTbl As DataTable
        Dim Xvalue As Integer
        Dim Yvalue As Integer
        ' Only the row for screen 5 is read. Its position, key strings and order count drive the
        ' rest of this handler.
        XYTbl = ScreensSettings.GetScrrensSettings("SELECT ScreenX,ScreenY,MoveNext,MovePrev,DisplayOrderNo,Position5 FROM Screens WHERE ScreenNo = 5")
        If XYTbl.Rows.Count > 0 Then
            ' The text is converted to Integer implicitly, so an empty or non-numeric value here
            ' throws instead of defaulting.
            Xvalue = XYTbl.Rows(0).Item("ScreenX").ToString
            Yvalue = XYTbl.Rows(0).Item("ScreenY").ToString
            KeyStr = XYTbl.Rows(0).Item("MoveNext").ToString
            Key1Str = XYTbl.Rows(0).Item("MovePrev").ToString
            Key2Str = XYTbl.Rows(0).Item("Position5").ToString
        Else
            ' With no settings row, the form goes to 0,0 and the three key strings keep whatever
            ' they already held.
            Xvalue = 0
            Yvalue = 0
        End If
        Dim thisPoint As New System.Drawing.Point(Xvalue, Yvalue)
        Me.Location = thisPoint

        Dim Array(100) As String
        ' The declared 101-slot array is replaced by the array the call returns, so its length is
        ' whatever the settings call gives.
        Array = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        ' The string at slot 87 is compared numerically with 1. A value of 1 selects WithTable 0,
        ' which makes getCount query the without-tables function, and any other value selects the
        ' with-tables function.
        If Array(87) = 1 Then
            WithTable = 0
        Else
            WithTable = 1
        End If
        btnFirstTimeExecute_Click()
        lblTimeEnd1.Text = "00:00:00"
        ' Val returns 0 for non-numeric or empty text, so a missing order count skips the refresh
        ' loop entirely.
        If XYTbl.Rows.Count > 0 AndAlso Val(XYTbl.Rows(0).Item("DisplayOrderNo").ToString) > 0 Then
            For i As Integer = 0 To Val(XYTbl.Rows(0).Item("DisplayOrderNo").ToString) - 1
                If ds.Tables(0).Rows.Count > 0 Then
                    ' The grid's Tag picks the item source. Tag 0 reads SlaveInv by invoice number
                    ' from column 0 of the first order row. Otherwise TempSlaveTable is matched on
                    ' both the order number in column 0 and the table number in column 5.
                    If dgvOrderNo1.Tag = 0 Then
                        ' The count covers only items whose subcategory's Secondary_Printer points
                        ' at screen 5, so items for other screens are not counted.
                        MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND Inv_No = " & ds.Tables(0).Rows(0).Item(0))
                    Else
                        MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND order_no = " & ds.Tables(0).Rows(0).Item(0) & " AND Table_No = " & ds.Tables(0).Rows(0).Item(5))
                    End If


                    ' Nothing as an Integer is 0, so a reload needs a non-empty grid whose row
                    ' count differs from the item count. For example, 3 shown rows against 5 items
                    ' reloads, while 5 against 5 or an empty grid takes the Else path.
                    If dgvOrderNo1.RowCount <> MaxAllRow And dgvOrderNo1.RowCount <> Nothing Then
                        If dgvOrderNo1.Tag = 0 Then
                            ' False is passed here while getCount passes True, so these item
                            ' queries go through the other mode of the same helper. The rows are
                            ' sorted by subcategory so related items stay together.
                            ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND Inv_No = " & ds.Tables(0).Rows(0).Item(0) & " ORDER BY SubCategories.Sub_Cat_ID ", False)
                        Else
                            ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND TempSlaveTable.Table_No = " & ds.Tables(0).Rows(0).Item(5) & " AND TempSlaveTable.Order_No = " & ds.Tables(0).Rows(0).Item(0) & "  ORDER BY SubCategories.Sub_Cat_ID ", False)
                        End If

                        ' Item rows are trimmed so the grid keeps the newest MaxViewRow plus the
                        ' rows it already shows.
                        If ds2.Tables(0).Rows.Count > 0 Then
                            If ds2.Tables(0).Rows.Count - MaxViewRow - dgvOrderNo1.RowCount > 0 Then
                                ' The bound stops one short, so exactly the difference is
                                ' deleted. With 12 items, MaxViewRow 8 and 2 rows shown, 12 - 8 -
                                ' 2 = 2, so rows 0 and 1 are deleted.
                                For j As Integer = 0 To ds2.Tables(0).Rows.Count - MaxViewRow - dgvOrderNo1.RowCount - 1
                                    ' Delete marks each row as Deleted. A table bound through its
                                    ' default view hides such rows, so the grid shows the
                                    ' remaining ones.
                                    ds2.Tables(0).Rows(j).Delete()
                                Next
                            End If
                            dgvOrderNo1.DataSource = ds2.Tables(0)
                        Else
                            ' The page size is fixed at 8, because Int32.Parse receives the number
                            ' converted to the text "8". MaxAllRow then records the grid's new row
                            ' count, so the next comparison sees no change until the items differ.
                            mintPageSize = Int32.Parse(8)
                            btnExecute_Click()
                            MaxAllRow = dgvOrderNo1.RowCount
                        End If
                    Else
                        mintPageSize = Int32.Parse(8)
                        btnExecute_Click()
                        MaxAllRow = dgvOrderNo1.RowCount
                    End If
                Else
                    mintPageSize = Int32.Parse(8)
                    btnExecute_Click()
                    MaxAllRow = dgvOrderNo1.RowCount
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Counts the invoices flagged ReturnToOrderScreen5 = 1. The function it queries depends on
    ''' WithTable, and the result is left in ds2 as well as counted.
    ''' </summary>
    Private Function getCount() As Integer
        ' Any exception from the query is swallowed, so callers get a count rather than an error.
        Try
            If WithTable = 1 Then
                ExecuteSlaveQuery("SELECT Invoice_No FROM GetScreenOrder5WithTables (0,@FromDate ,@ToDate) WHERE ReturnToOrderScreen5 = 1 ORDER BY Sell_Time DESC", True)
            Else
                ExecuteSlaveQuery("SELECT Invoice_No FROM GetScreenOrder5WithOutTables (0,@FromDate ,@ToDate) WHERE ReturnToOrderScreen5 = 1 ORDER BY Sell_Time DESC", True)
            End If


        Catch ex As Exception
        End Try
        ' A failed query leaves ds2 without a table, which counts 0.
        Dim Count As Integer = 0
        If ds2.Tables.Count > 0 Then Count = ds2.Tables(0).Rows.Count
        getCount = Count
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each of the eight blocks below repeats these steps for its own slot, and only visible
        ' elapsed labels are updated.
        If lblTimeEnd1.Visible = True Then
            ' A tag date other than today means the order started before midnight, so 24 hours are
            ' added to the current hour. A tag two or more days old still adds only 24.
            If CType(lblTimer1.Tag, Date) <> Now.Date Then
                ' The TimeSpan constructor normalizes negative minutes and seconds. With a start
                ' of 23:50:30 and now 00:10:10, it gets 1 hour, -40 minutes and -20 seconds, which
                ' is 00:19:40. The label text must parse as a time once joined to today's short
                ' date string.
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour + 24 - CType(Date.Now.ToShortDateString & " " & lblTimer1.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer1.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer1.Text, Date).Second)
                lblTimeEnd1.Text = tmpts.ToString
            Else
                ' A same-day example: a start of 10:15:40 and now 10:40:10 give 0 hours, 25
                ' minutes and -30 seconds, which is 00:24:30. That turns red in the test below.
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour - CType(Date.Now.ToShortDateString & " " & lblTimer1.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer1.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer1.Text, Date).Second)
                ' TimeSpan.ToString gives hh:mm:ss under one day and d.hh:mm:ss beyond it.
                ' TimeSpan.Parse reads both back.
                lblTimeEnd1.Text = tmpts.ToString
            End If
            ' The elapsed text is read back as a span. 20 minutes or more turns it red, so
            ' 01:05:00 is red as well as 00:20:00.
            If TimeSpan.Parse(lblTimeEnd1.Text).TotalMinutes >= 20 Then
                lblTimeEnd1.ForeColor = Color.Red
            Else
                lblTimeEnd1.ForeColor = Color.Black
            End If
        End If
        ' Slot 2 follows slot 1's arithmetic, using lblTimer2's text and tag.
        If lblTimeEnd2.Visible = True Then
            If CType(lblTimer2.Tag, Date) <> Now.Date Then
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour + 24 - CType(Date.Now.ToShortDateString & " " & lblTimer2.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer2.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer2.Text, Date).Second)
                lblTimeEnd2.Text = tmpts.ToString
            Else
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour - CType(Date.Now.ToShortDateString & " " & lblTimer2.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer2.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer2.Text, Date).Second)
                lblTimeEnd2.Text = tmpts.ToString
            End If
            ' The same 20-minute threshold applies to every slot.
            If TimeSpan.Parse(lblTimeEnd2.Text).TotalMinutes >= 20 Then
                lblTimeEnd2.ForeColor = Color.Red
            Else
                lblTimeEnd2.ForeColor = Color.Black
            End If
        End If
        ' Slot 3 uses lblTimer3 as its source and writes to lblTimeEnd3.
        If lblTimeEnd3.Visible = True Then
            If CType(lblTimer3.Tag, Date) <> Now.Date Then
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour + 24 - CType(Date.Now.ToShortDateString & " " & lblTimer3.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer3.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer3.Text, Date).Second)
                lblTimeEnd3.Text = tmpts.ToString
            Else
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour - CType(Date.Now.ToShortDateString & " " & lblTimer3.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer3.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer3.Text, Date).Second)
                lblTimeEnd3.Text = tmpts.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd3.Text).TotalMinutes >= 20 Then
                lblTimeEnd3.ForeColor = Color.Red
            Else
                lblTimeEnd3.ForeColor = Color.Black
            End If
        End If
        ' Slot 4 uses lblTimer4 as its source and writes to lblTimeEnd4.
        If lblTimeEnd4.Visible = True Then
            If CType(lblTimer4.Tag, Date) <> Now.Date Then
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour + 24 - CType(Date.Now.ToShortDateString & " " & lblTimer4.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer4.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer4.Text, Date).Second)
                lblTimeEnd4.Text = tmpts.ToString
            Else
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour - CType(Date.Now.ToShortDateString & " " & lblTimer4.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer4.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer4.Text, Date).Second)
                lblTimeEnd4.Text = tmpts.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd4.Text).TotalMinutes >= 20 Then
                lblTimeEnd4.ForeColor = Color.Red
            Else
                lblTimeEnd4.ForeColor = Color.Black
            End If
        End If
        ' Slot 5 uses lblTimer5 as its source and writes to lblTimeEnd5.
        If lblTimeEnd5.Visible = True Then
            If CType(lblTimer5.Tag, Date) <> Now.Date Then
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour + 24 - CType(Date.Now.ToShortDateString & " " & lblTimer5.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer5.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer5.Text, Date).Second)
                lblTimeEnd5.Text = tmpts.ToString
            Else
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour - CType(Date.Now.ToShortDateString & " " & lblTimer5.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer5.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer5.Text, Date).Second)
                lblTimeEnd5.Text = tmpts.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd5.Text).TotalMinutes >= 20 Then
                lblTimeEnd5.ForeColor = Color.Red
            Else
                lblTimeEnd5.ForeColor = Color.Black
            End If
        End If
        ' Slot 6 uses lblTimer6 as its source and writes to lblTimeEnd6.
        If lblTimeEnd6.Visible = True Then
            If CType(lblTimer6.Tag, Date) <> Now.Date Then
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour + 24 - CType(Date.Now.ToShortDateString & " " & lblTimer6.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer6.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer6.Text, Date).Second)
                lblTimeEnd6.Text = tmpts.ToString
            Else
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour - CType(Date.Now.ToShortDateString & " " & lblTimer6.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer6.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer6.Text, Date).Second)
                lblTimeEnd6.Text = tmpts.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd6.Text).TotalMinutes >= 20 Then
                lblTimeEnd6.ForeColor = Color.Red
            Else
                lblTimeEnd6.ForeColor = Color.Black
            End If
        End If
        ' Slot 7 uses lblTimer7 as its source and writes to lblTimeEnd7.
        If lblTimeEnd7.Visible = True Then
            If CType(lblTimer7.Tag, Date) <> Now.Date Then
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour + 24 - CType(Date.Now.ToShortDateString & " " & lblTimer7.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer7.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer7.Text, Date).Second)
                lblTimeEnd7.Text = tmpts.ToString
            Else
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour - CType(Date.Now.ToShortDateString & " " & lblTimer7.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer7.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer7.Text, Date).Second)
                lblTimeEnd7.Text = tmpts.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd7.Text).TotalMinutes >= 20 Then
                lblTimeEnd7.ForeColor = Color.Red
            Else
                lblTimeEnd7.ForeColor = Color.Black
            End If
        End If
        ' Slot 8 is the last slot, and no slot beyond eight is timed here.
        If lblTimeEnd8.Visible = True Then
            If CType(lblTimer8.Tag, Date) <> Now.Date Then
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour + 24 - CType(Date.Now.ToShortDateString & " " & lblTimer8.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer8.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer8.Text, Date).Second)
                lblTimeEnd8.Text = tmpts.ToString
            Else
                Dim tmpts As TimeSpan = New TimeSpan(System.DateTime.Now.Hour - CType(Date.Now.ToShortDateString & " " & lblTimer8.Text, Date).Hour, System.DateTime.Now.Minute - CType(Date.Now.ToShortDateString & " " & lblTimer8.Text, Date).Minute, System.DateTime.Now.Second - CType(Date.Now.ToShortDateString & " " & lblTimer8.Text, Date).Second)
                lblTimeEnd8.Text = tmpts.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd8.Text).TotalMinutes >= 20 Then
                lblTimeEnd8.ForeColor = Color.Red
            Else
                lblTimeEnd8.ForeColor = Color.Black
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler has an empty body, so the panel paints with its default behavior.
    ''' </summary>
    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub


End Class
