Imports POSBuissnes
Partial Public Class frm_OrderSecreen2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the same steps for each of the eight slots in turn. A slot whose label is hidden keeps
    ''' its last text and colour.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
        ' Slot 1's CDate calls need lblTimer1.Text to read as a time of day. If it does not, the
        ' exception leaves the method and slots 2 to 8 are not updated on that tick.
        If lblTimeEnd1.Visible Then
            ' A tag other than today means the order came in before midnight, so 24 is added to
            ' the current hour. For example, an order at 23:50:00 seen at 00:10:00 gives hours 0 +
            ' 24 - 23 = 1, minutes 10 - 50 = -40 and seconds 0, which is 00:20:00.
            If lblTimer1.Tag <> Now.Date Then
                ' Today's date is put in front only so that CDate can read the label text as a
                ' full date. Only its hour, minute and second are used, and both the date text and
                ' the parsing follow the current culture.
                Dim hours = (Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Second
                ' TimeSpan accepts negative minutes and seconds and folds them into the total. For
                ' example, 11:05:10 minus 10:50:30 gives 1, -45 and -20, which is 00:14:40.
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                ' TimeSpan.ToString writes hh:mm:ss for spans under a day, d.hh:mm:ss for longer
                ' ones and a leading minus for negative ones, and TimeSpan.Parse below reads all
                ' three forms back.
                lblTimeEnd1.Text = elapsed.ToString
            Else
                ' Same order date as today, so the hours are a plain difference.
                Dim hours = (Date.Now.Hour) - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Hour
                ' A label time later than now gives a negative span here. With 10:00:00 on the
                ' label at 09:58:30, the parts are -1, 58 and 30, which is -00:01:30, and the
                ' colour stays black.
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer1.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd1.Text = elapsed.ToString
            End If
            ' The elapsed text is read back as a span. The count turns red from 00:20:00 on and
            ' stays black below that.
            If TimeSpan.Parse(lblTimeEnd1.Text).TotalMinutes >= 20 Then
                ' The colour is written on every tick, so a slot that gets a newer order time
                ' drops back to black once its count is under 20 minutes.
                lblTimeEnd1.ForeColor = Color.Red
            Else
                lblTimeEnd1.ForeColor = Color.Black

            End If

        End If
        ' Slot 2 compares its tag with the Date value, the same way as slot 1.
        If lblTimeEnd2.Visible Then
            ' Any tag other than today adds exactly 24 hours, however many days back the tag is.
            ' An order at 23:50:00 from two days earlier still shows 00:20:00 at 00:10:00.
            If lblTimer2.Tag <> Now.Date Then

                Dim hours = (Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                ' A tag from an earlier day with a label time earlier in the day than now gives
                ' more than 24 hours. For example, 09:00:00 seen at 10:00:00 gives 25, 0 and 0,
                ' shown as 1.01:00:00.
                lblTimeEnd2.Text = elapsed.ToString
            Else

                Dim hours = (Date.Now.Hour) - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer2.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd2.Text = elapsed.ToString
            End If
            ' A span of a day or more has TotalMinutes above 1440, so it is always red, and
            ' 1.01:00:00 gives 1500.
            If TimeSpan.Parse(lblTimeEnd2.Text).TotalMinutes >= 20 Then
                lblTimeEnd2.ForeColor = Color.Red
            Else
                lblTimeEnd2.ForeColor = Color.Black

            End If
        End If


        If lblTimeEnd3.Visible Then
            ' From slot 3 on, the tag is compared with today's date written as dd/MM/yyyy text,
            ' while slots 1 and 2 compare it with the Date value. A slot's tag has to be in the
            ' form that its own comparison expects.
            If lblTimer3.Tag <> Now.Date.ToString("dd/MM/yyyy") Then

                ' A tag string in any other layout, such as one without leading zeros, does not
                ' match the dd/MM/yyyy text and takes this 24-hour branch.
                Dim hours = (Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd3.Text = elapsed.ToString
            Else

                Dim hours = (Date.Now.Hour) - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer3.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd3.Text = elapsed.ToString
            End If
            ' The threshold is the same 20 minutes in every slot, with no per-slot setting.
            If TimeSpan.Parse(lblTimeEnd3.Text).TotalMinutes >= 20 Then
                lblTimeEnd3.ForeColor = Color.Red
            Else
                lblTimeEnd3.ForeColor = Color.Black

            End If
        End If


        If lblTimeEnd4.Visible Then
            ' The slash in the custom format stands for the current culture's date separator, so
            ' under a culture that uses dots the text compared has dots too.
            If lblTimer4.Tag <> Now.Date.ToString("dd/MM/yyyy") Then

                Dim hours = (Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd4.Text = elapsed.ToString
            Else

                Dim hours = (Date.Now.Hour) - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer4.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd4.Text = elapsed.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd4.Text).TotalMinutes >= 20 Then
                lblTimeEnd4.ForeColor = Color.Red
            Else
                lblTimeEnd4.ForeColor = Color.Black

            End If
        End If
        ' Slots 5 to 8 repeat slot 4 line for line, including the dd/MM/yyyy tag comparison, so a
        ' change to one slot's rule has to be copied to every other.
        If lblTimeEnd5.Visible Then
            If lblTimer5.Tag <> Now.Date.ToString("dd/MM/yyyy") Then

                Dim hours = (Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd5.Text = elapsed.ToString
            Else

                Dim hours = (Date.Now.Hour) - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer5.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd5.Text = elapsed.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd5.Text).TotalMinutes >= 20 Then
                lblTimeEnd5.ForeColor = Color.Red
            Else
                lblTimeEnd5.ForeColor = Color.Black

            End If
        End If
        If lblTimeEnd6.Visible Then
            If lblTimer6.Tag <> Now.Date.ToString("dd/MM/yyyy") Then

                Dim hours = (Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd6.Text = elapsed.ToString
            Else

                Dim hours = (Date.Now.Hour) - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer6.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd6.Text = elapsed.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd6.Text).TotalMinutes >= 20 Then
                lblTimeEnd6.ForeColor = Color.Red
            Else
                lblTimeEnd6.ForeColor = Color.Black

            End If
        End If

        If lblTimeEnd7.Visible Then
            If lblTimer7.Tag <> Now.Date.ToString("dd/MM/yyyy") Then

                Dim hours = (Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd7.Text = elapsed.ToString
            Else

                Dim hours = (Date.Now.Hour) - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer7.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd7.Text = elapsed.ToString
            End If
            If TimeSpan.Parse(lblTimeEnd7.Text).TotalMinutes >= 20 Then
                lblTimeEnd7.ForeColor = Color.Red
            Else
                lblTimeEnd7.ForeColor = Color.Black

            End If
        End If

        If lblTimeEnd8.Visible Then
            If lblTimer8.Tag <> Now.Date.ToString("dd/MM/yyyy") Then

                Dim hours = (Date.Now.Hour + 24) - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd8.Text = elapsed.ToString
            Else

                Dim hours = (Date.Now.Hour) - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Hour
                Dim minutes = Date.Now.Minute - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Minute
                Dim Seconds = Date.Now.Second - CDate(Date.Now.ToShortDateString + " " + lblTimer8.Text).Second
                Dim elapsed As New TimeSpan(hours, minutes, Seconds)
                lblTimeEnd8.Text = elapsed.ToString
            End If
            ' TotalMinutes includes the seconds as a fraction, so 00:19:59 gives about 19.98 and
            ' stays black.
            If TimeSpan.Parse(lblTimeEnd8.Text).TotalMinutes >= 20 Then
                lblTimeEnd8.ForeColor = Color.Red
            Else
                lblTimeEnd8.ForeColor = Color.Black

            End If
        End If
    End Sub
    ''' <summary>
    ''' Only a positive count from GetScreenTransactions(2) triggers the reload. Zero or a negative
    ''' value leaves the screen as it is until the next tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs)
        ' The orders are reloaded before ChangeScreenTransaction is called, so an exception during
        ' the reload skips that call. Both calls take the same argument, 2, and must be changed
        ' together.
        If Rest.GetScreenTransactions(2) > 0 Then
            btnExecute_Click()
            ' ChangeScreenTransaction is reached only inside the positive branch, so a tick that
            ' finds nothing pending never calls it.
            Rest.ChangeScreenTransaction(2)
        End If

    End Sub
End Class
