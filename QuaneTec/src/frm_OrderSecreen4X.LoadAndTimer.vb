' Sets up order screen 4 and keeps its waiting-time labels current. Load works out the
' FromDate..ToDate shift window from StartTime and EndTime, and places the form and reads its key
' strings from the Screens row for screen 4. It then sets WithTable from program settings and runs
' btnFirstTimeExecute_Click. After that it compares the stored item count of ds's first order with
' dgvOrderNo1, either reloading items into ds2 and the grid or calling btnExecute_Click. getCount
' refills ds2 with returned orders in the window, and Timer1 recomputes up to eight elapsed times
' from start times held in the lblTimer labels.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports POSDataAccess.DataAccessLayer
Imports POSBuissnes.ScreensSettings
Imports POSBuissnes.RedirectOrderScreen4
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frm_OrderSecreen4X
    Inherits System.Windows.Forms.Form

    Private Sub frmOrderSecreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Zero-padded 24-hour "HH:mm:ss" strings sort the same as the times they show, so string
        ' comparison works here. It is true from just after midnight to the start of StartTime's
        ' minute, meaning the shift began yesterday. With StartTime "06:00" at 02:15, FromDate is
        ' yesterday 06:00 and ToDate is today's EndTime. Exactly 00:00:00 falls to the Else
        ' branch.
        If DateTime.Now.ToString("HH:mm:ss") > "00:00:00" And DateTime.Now.ToString("HH:mm:ss") < StartTime + ":00" Then
            FromDate = CDate(DateAdd(DateInterval.Day, -1, DateTime.Now).ToString("yyyy/MM/dd") + " " + StartTime)
            ToDate = CDate(DateTime.Now.ToString("yyyy/MM/dd") + " " + EndTime)
        Else
            ' From StartTime onward, or at exactly midnight, the shift starts today. A
            ' non-midnight start runs into tomorrow: StartTime "06:00" and EndTime "02:00" at
            ' 14:00 give today 06:00 to tomorrow 02:00. With StartTime "00:00" the first test can
            ' never pass, since no time string sorts below "00:00:00", so the window then always
            ' lies within today.
            If StartTime <> "00:00" Then
                ToDate = CDate(DateAdd(DateInterval.Day, 1, DateTime.Now).ToString("yyyy/MM/dd") + " " + EndTime)
                FromDate = CDate(DateTime.Now.ToString("yyyy/MM/dd") + " " + StartTime)
            Else
                ToDate = CDate(DateTime.Now.ToString("yyyy/MM/dd") + " " + EndTime)
                FromDate = CDate(DateTime.Now.ToString("yyyy/MM/dd") + " " + StartTime)
            End If
        End If
        Timer2.Enabled = True

        ' Only the first Screens row for screen 4 is used. ScreenX and ScreenY reach Integer by
        ' implicit conversion, so a non-numeric value throws. With no row the form sits at 0,0,
        ' and KeyStr, Key1Str and Key2Str keep whatever they held before.
        Dim dt1 As DataTable = POSBuissnes.ScreensSettings.GetScrrensSettings("SELECT ScreenX,ScreenY,MoveNext,MovePrev,DisplayOrderNo,Position5 FROM Screens WHERE ScreenNo = 4")
        Dim scrX As Integer
        Dim scrY As Integer
        If dt1.Rows.Count > 0 Then
            scrX = dt1.Rows(0)("ScreenX").ToString()
            scrY = dt1.Rows(0)("ScreenY").ToString()
            KeyStr = dt1.Rows(0)("MoveNext").ToString()
            Key1Str = dt1.Rows(0)("MovePrev").ToString()
            Key2Str = dt1.Rows(0)("Position5").ToString()
        Else
            scrX = 0
            scrY = 0
        End If

        Me.Location = New System.Drawing.Point(scrX, scrY)

        ' The setting at index 87 equal to 1 sets WithTable to 0, and any other value sets it to
        ' 1. getCount uses WithTable to choose between the table-aware and table-free order
        ' sources.
        Dim arr As String() = POSBuissnes.programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        If arr(87) = 1 Then
            WithTable = 0
        Else
            WithTable = 1
        End If

        ' Must run before the loop below, which reads ds.Tables(0) whenever DisplayOrderNo is
        ' above 0, so ds has to hold a table by then or the loop throws.
        btnFirstTimeExecute_Click()

        ' The first slot's elapsed label starts at zero; Timer1 overwrites it on each tick while
        ' it is visible.
        lblTimeEnd1.Text = "00:00:00"
        If dt1.Rows.Count > 0 AndAlso Val(dt1.Rows(0)("DisplayOrderNo").ToString()) > 0 Then

            ' Runs DisplayOrderNo times, for example 3 passes for a value of 3. Each pass looks
            ' again at ds's first row, using column 0 as the order number and column 5 as the
            ' table number.
            For TotalRow As Integer = 0 To Val(dt1.Rows(0)("DisplayOrderNo").ToString()) - 1
                If ds.Tables(0).Rows.Count > 0 Then
                    ' A Tag of 0 reads items from SlaveInv by invoice number, and any other Tag
                    ' reads TempSlaveTable by order and table number. The WHERE on
                    ' Screens.ScreenNo = 4 drops rows with no matching screen, so only items whose
                    ' subcategory's Secondary_Printer is 4 are counted.
                    If dgvOrderNo1.Tag = 0 Then
                        MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND Inv_No = " & ds.Tables(0).Rows(0)(0))

                    Else
                        MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND order_no = " & ds.Tables(0).Rows(0)(0) & " AND Table_No = " & ds.Tables(0).Rows(0)(5))

                    End If

                    ' Items are reloaded only when the grid shows rows and their number differs
                    ' from the stored count, for example 5 grid rows against 7 stored. An empty
                    ' grid or an equal count goes to btnExecute_Click instead.
                    If dgvOrderNo1.RowCount <> MaxAllRow And dgvOrderNo1.RowCount <> 0 Then
                        If dgvOrderNo1.Tag = 0 Then
                            ' The rows end up in ds2, ordered by subcategory, where the block
                            ' below trims and binds them.
                            ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND Inv_No = " & ds.Tables(0).Rows(0)(0) & " ORDER BY SubCategories.Sub_Cat_ID ", False)

                        Else
                            ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND TempSlaveTable.Table_No = " & ds.Tables(0).Rows(0)(5) & " AND TempSlaveTable.Order_No = " & ds.Tables(0).Rows(0)(0) & "  ORDER BY SubCategories.Sub_Cat_ID ", False)
                        End If


                        If ds2.Tables(0).Rows.Count > 0 Then
                            ' The loop deletes Count - MaxViewRow - RowCount rows from the front.
                            ' With 20 rows, MaxViewRow 8 and 5 grid rows, rows 0 to 6 go, which
                            ' is 7 rows.
                            If ds2.Tables(0).Rows.Count - MaxViewRow - dgvOrderNo1.RowCount > 0 Then
                                For ir As Integer = 0 To ds2.Tables(0).Rows.Count - MaxViewRow - dgvOrderNo1.RowCount - 1
                                    ds2.Tables(0).Rows(ir).Delete()
                                Next
                            End If
                            ' populate datagrid
                            dgvOrderNo1.DataSource = ds2.Tables(0)
                        Else
                            ' With no item rows in ds2, the page size is set to 8 and
                            ' btnExecute_Click refills the grid. MaxAllRow then takes the grid's
                            ' row count.
                            mintPageSize = Integer.Parse(8)
                            Call btnExecute_Click()
                            MaxAllRow = dgvOrderNo1.RowCount
                        End If
                    Else
                        mintPageSize = Integer.Parse(8)
                        Call btnExecute_Click()
                        MaxAllRow = dgvOrderNo1.RowCount
                    End If
                Else
                    ' Reached when ds holds no orders; the same refill runs here as in the other
                    ' two fallback branches.
                    mintPageSize = Integer.Parse(8)
                    Call btnExecute_Click()
                    MaxAllRow = dgvOrderNo1.RowCount
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Returns how many orders in the FromDate..ToDate window have ReturnToOrderScreen4 = 1.
    ''' WithTable picks the table-aware or table-free source. A failed query counts 0.
    ''' </summary>
    Private Function getCount() As Integer
        Try
            If WithTable = 1 Then
                ExecuteSlaveQuery("SELECT Invoice_No FROM GetScreenOrder4WithTables (0,@FromDate ,@ToDate) WHERE ReturnToOrderScreen4 = 1 ORDER BY Sell_Time DESC", True)
            Else
                ExecuteSlaveQuery("SELECT Invoice_No FROM GetScreenOrder4WithOutTables (0,@FromDate ,@ToDate) WHERE ReturnToOrderScreen4 = 1 ORDER BY Sell_Time DESC", True)
            End If
        Catch ex As Exception
            Return 0
        End Try
        ' The answer is the row count left in ds2 by the query, the same field the Load loop uses
        ' for item rows. If ds2 has no table, the count stays 0.
        getCount = 0
        If ds2.Tables.Count > 0 Then getCount = ds2.Tables(0).Rows.Count
    End Function
    ''' <summary>
    ''' Each of the eight slots keeps its start time in lblTimerN.Text and its start date in
    ''' lblTimerN.Tag. The TimeSpan constructor folds negative minutes and seconds into the hours,
    ''' so field-by-field differences give the right span: 14:05:50 to 14:30:10 is 0 h, 25 min and
    ''' -40 s, shown as 00:24:20.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        If lblTimeEnd1.Visible = True Then
            ' Tag is compared with Now.Date, which has no time part, so it must hold a bare date.
            ' Any other value is treated as a start on the previous day and adds 24 hours:
            ' 23:50:30 to 00:10:10 gives 1 h, -40 min and -20 s, or 00:19:40.
            If CDate(lblTimer1.Tag) <> Now.Date Then

                Dim Elapsed As TimeSpan = New TimeSpan((Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Second)
                lblTimeEnd1.Text = Elapsed.ToString
            Else
                Dim Elapsed As TimeSpan = New TimeSpan(Date.Now.Hour - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Second)
                lblTimeEnd1.Text = Elapsed.ToString
            End If

            ' The elapsed text is read back as a span. 20 minutes or more turns the slot red:
            ' 00:19:59 stays black, while 00:20:00 and 01:05:00 are red.
            If TimeSpan.Parse(lblTimeEnd1.Text).TotalMinutes >= 20 Then
                lblTimeEnd1.ForeColor = Color.Red
            Else
                lblTimeEnd1.ForeColor = Color.Black
            End If

        End If

        ' Slot 2 repeats slot 1 with its own pair of labels. A hidden end label is skipped
        ' entirely and keeps its last text and colour.
        If lblTimeEnd2.Visible = True Then
            If CDate(lblTimer2.Tag) <> Now.Date Then

                Dim Elapsed As TimeSpan = New TimeSpan((Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Second)
                lblTimeEnd2.Text = Elapsed.ToString
            Else
                Dim Elapsed As TimeSpan = New TimeSpan(Date.Now.Hour - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Second)
                lblTimeEnd2.Text = Elapsed.ToString
            End If

            If TimeSpan.Parse(lblTimeEnd2.Text).TotalMinutes >= 20 Then
                lblTimeEnd2.ForeColor = Color.Red
            Else
                lblTimeEnd2.ForeColor = Color.Black
            End If
        End If

        ' Each slot parses its own lblTimer text with CDate on today's date, so a label whose text
        ' is not a time throws and stops the whole tick.
        If lblTimeEnd3.Visible = True Then
            If CDate(lblTimer3.Tag) <> Now.Date Then

                Dim Elapsed As TimeSpan = New TimeSpan((Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Second)
                lblTimeEnd3.Text = Elapsed.ToString
            Else
                Dim Elapsed As TimeSpan = New TimeSpan(Date.Now.Hour - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Second)
                lblTimeEnd3.Text = Elapsed.ToString
            End If

            If TimeSpan.Parse(lblTimeEnd3.Text).TotalMinutes >= 20 Then
                lblTimeEnd3.ForeColor = Color.Red
            Else
                lblTimeEnd3.ForeColor = Color.Black
            End If
        End If


        If lblTimeEnd4.Visible = True Then
            If CDate(lblTimer4.Tag) <> Now.Date Then

                Dim Elapsed As TimeSpan = New TimeSpan((Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Second)
                lblTimeEnd4.Text = Elapsed.ToString
            Else
                Dim Elapsed As TimeSpan = New TimeSpan(Date.Now.Hour - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Second)
                lblTimeEnd4.Text = Elapsed.ToString
            End If

            If TimeSpan.Parse(lblTimeEnd4.Text).TotalMinutes >= 20 Then
                lblTimeEnd4.ForeColor = Color.Red
            Else
                lblTimeEnd4.ForeColor = Color.Black
            End If
        End If

        If lblTimeEnd5.Visible = True Then
            If CDate(lblTimer5.Tag) <> Now.Date Then

                Dim Elapsed As TimeSpan = New TimeSpan((Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Second)
                lblTimeEnd5.Text = Elapsed.ToString
            Else
                Dim Elapsed As TimeSpan = New TimeSpan(Date.Now.Hour - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Second)
                lblTimeEnd5.Text = Elapsed.ToString
            End If

            If TimeSpan.Parse(lblTimeEnd5.Text).TotalMinutes >= 20 Then
                lblTimeEnd5.ForeColor = Color.Red
            Else
                lblTimeEnd5.ForeColor = Color.Black
            End If
        End If


        If lblTimeEnd6.Visible = True Then
            If CDate(lblTimer6.Tag) <> Now.Date Then

                Dim Elapsed As TimeSpan = New TimeSpan((Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Second)
                lblTimeEnd6.Text = Elapsed.ToString
            Else
                Dim Elapsed As TimeSpan = New TimeSpan(Date.Now.Hour - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Second)
                lblTimeEnd6.Text = Elapsed.ToString
            End If

            If TimeSpan.Parse(lblTimeEnd6.Text).TotalMinutes >= 20 Then
                lblTimeEnd6.ForeColor = Color.Red
            Else
                lblTimeEnd6.ForeColor = Color.Black
            End If
        End If


        If lblTimeEnd7.Visible = True Then
            If CDate(lblTimer7.Tag) <> Now.Date Then

                Dim Elapsed As TimeSpan = New TimeSpan((Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Second)
                lblTimeEnd7.Text = Elapsed.ToString
            Else
                Dim Elapsed As TimeSpan = New TimeSpan(Date.Now.Hour - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Second)
                lblTimeEnd7.Text = Elapsed.ToString
            End If

            If TimeSpan.Parse(lblTimeEnd7.Text).TotalMinutes >= 20 Then
                lblTimeEnd7.ForeColor = Color.Red
            Else
                lblTimeEnd7.ForeColor = Color.Black
            End If
        End If

        ' Slot 8 is the last of the fixed set. Another slot would need its own copy of this block,
        ' with its own start label, date Tag and end label.
        If lblTimeEnd8.Visible = True Then
            If CDate(lblTimer8.Tag) <> Now.Date Then

                Dim Elapsed As TimeSpan = New TimeSpan((Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Second)
                lblTimeEnd8.Text = Elapsed.ToString
            Else
                Dim Elapsed As TimeSpan = New TimeSpan(Date.Now.Hour - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Hour, Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Minute, Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Second)
                lblTimeEnd8.Text = Elapsed.ToString
            End If

            ' The 20-minute red threshold is written separately in every slot, so changing it
            ' means changing all eight tests.
            If TimeSpan.Parse(lblTimeEnd8.Text).TotalMinutes >= 20 Then
                lblTimeEnd8.ForeColor = Color.Red
            Else
                lblTimeEnd8.ForeColor = Color.Black
            End If
        End If

    End Sub
    Private Sub gbxOrderNo2_Enter(sender As Object, e As EventArgs) Handles gbxOrderNo2.Enter

    End Sub
End Class
