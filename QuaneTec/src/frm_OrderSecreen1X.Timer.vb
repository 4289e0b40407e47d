' Every tick, each of eight slots recomputes how long has passed since the start time shown in its
' lblTimer label and writes that span into the matching lblTimeEnd label. It then colours the
' label red once the span reaches 20 minutes, and black while it is below 20. A slot is processed
' only while its lblTimeEnd label is visible, so hiding that label freezes its text and colour.
' The lblTimer label's Tag holds the start date as dd/MM/yyyy text; when it differs from today, 24
' hours are added so a start before midnight keeps counting forward. The slots share nothing
' except the form's clock reads and are handled in order one through eight, using label state that
' other code must set first.
Imports System.IO.Ports
Imports System.Media
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json.Linq
Imports POSBuissnes

Partial Public Class frm_OrderSecreen1X
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The eight blocks are the same code with a different label suffix, so any change to the
    ''' timing or colour rule has to be repeated in each block.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If lblTimeEnd1.Visible Then
            ' Tag is compared as text with today's date; any mismatch, including a date several
            ' days old, takes the +24 hour path, which adds exactly one day.
            If ((lblTimer1.Tag) <> Now.Date.ToString("dd/MM/yyyy")) Then
                ' CDate joins today's short date to the start text only so it parses; just its
                ' hour, minute and second are used. Example: a start of 23:50:00 dated yesterday
                ' with now 00:10:00 gives hours 0+24-23=1, minutes 10-50=-40, seconds 0, which is
                ' 00:20:00.
                Dim timeDiff = New TimeSpan(Now.Hour + 24 - CDate(Now.ToShortDateString & " " & lblTimer1.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer1.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer1.Text.Replace("-", "")).Second)
                ' A negative span prints with a leading "-". Removing it shows the magnitude, so
                ' the text stays parseable as a span by the colour check below.
                lblTimeEnd1.Text = timeDiff.ToString.Replace("-", "")
            Else
                ' TimeSpan accepts negative parts and normalises them. Example: a start of
                ' 09:50:45 with now 10:05:30 gives 1 hour, -45 minutes, -15 seconds, which is
                ' 00:14:15. A start later than now yields a negative span.
                Dim timeDiff = New TimeSpan(Now.Hour - CDate(Now.ToShortDateString & " " & lblTimer1.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer1.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer1.Text.Replace("-", "")).Second)
                lblTimeEnd1.Text = timeDiff.ToString.Replace("-", "")
            End If
            ' The text was rewritten just above, so the colour test always uses this tick's span,
            ' and only the test opposite to the current colour runs.
            If (lblTimeEnd1.ForeColor <> Color.Red) Then
                ' The whole span is counted, so 01:05:00 and 1.00:05:00 stay red.
                If (TimeSpan.Parse(lblTimeEnd1.Text).TotalMinutes >= 20) Then
                    lblTimeEnd1.ForeColor = Color.Red
                End If
            Else
                ' This mirrors the red rule exactly, so 00:19:59 is black and 00:20:00 is red.
                If (TimeSpan.Parse(lblTimeEnd1.Text).TotalMinutes < 20) Then
                    ' Black returns only when the freshly computed span falls back under 20
                    ' minutes, for instance after the start text or Tag is changed to something
                    ' closer to now.
                    lblTimeEnd1.ForeColor = Color.Black
                End If
            End If

        End If


        ' Slot two reads lblTimer2's text and Tag and drives lblTimeEnd2 by the same rules.
        If lblTimeEnd2.Visible Then
            If ((lblTimer2.Tag) <> Now.Date.ToString("dd/MM/yyyy")) Then
                ' Example: a start of 22:15:30 dated yesterday with now 01:00:10 gives 1+24-22=3
                ' hours, 0-15=-15 minutes, 10-30=-20 seconds, which is 02:44:40.
                Dim timeDiff = New TimeSpan(Now.Hour + 24 - CDate(Now.ToShortDateString & " " & lblTimer2.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer2.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer2.Text.Replace("-", "")).Second)
                lblTimeEnd2.Text = timeDiff.ToString.Replace("-", "")
            Else
                Dim timeDiff = New TimeSpan(Now.Hour - CDate(Now.ToShortDateString & " " & lblTimer2.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer2.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer2.Text.Replace("-", "")).Second)
                lblTimeEnd2.Text = timeDiff.ToString.Replace("-", "")
            End If
            If (lblTimeEnd2.ForeColor <> Color.Red) Then
                ' For the 02:44:40 example, TotalMinutes is about 164.7, so the label turns red on
                ' that tick.
                If (TimeSpan.Parse(lblTimeEnd2.Text).TotalMinutes >= 20) Then
                    lblTimeEnd2.ForeColor = Color.Red
                End If
            Else
                If (TimeSpan.Parse(lblTimeEnd2.Text).TotalMinutes < 20) Then
                    lblTimeEnd2.ForeColor = Color.Black
                End If
            End If
        End If

        ' Slot three pairs lblTimer3 with lblTimeEnd3.
        If lblTimeEnd3.Visible Then
            If ((lblTimer3.Tag) <> Now.Date.ToString("dd/MM/yyyy")) Then
                Dim timeDiff = New TimeSpan(Now.Hour + 24 - CDate(Now.ToShortDateString & " " & lblTimer3.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer3.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer3.Text.Replace("-", "")).Second)
                lblTimeEnd3.Text = timeDiff.ToString.Replace("-", "")

            Else
                ' At the exact boundary, a start of 12:00:00 with now 12:20:00 gives 00:20:00,
                ' whose TotalMinutes is 20, so the test below turns it red.
                Dim timeDiff = New TimeSpan(Now.Hour - CDate(Now.ToShortDateString & " " & lblTimer3.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer3.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer3.Text.Replace("-", "")).Second)
                lblTimeEnd3.Text = timeDiff.ToString.Replace("-", "")
            End If
            If (lblTimeEnd3.ForeColor <> Color.Red) Then
                If (TimeSpan.Parse(lblTimeEnd3.Text).TotalMinutes >= 20) Then
                    lblTimeEnd3.ForeColor = Color.Red
                End If
            Else
                If (TimeSpan.Parse(lblTimeEnd3.Text).TotalMinutes < 20) Then
                    lblTimeEnd3.ForeColor = Color.Black
                End If
            End If
        End If


        ' Slot four pairs lblTimer4 with lblTimeEnd4.
        If lblTimeEnd4.Visible Then
            If ((lblTimer4.Tag) <> Now.Date.ToString("dd/MM/yyyy")) Then
                Dim timeDiff = New TimeSpan(Now.Hour + 24 - CDate(Now.ToShortDateString & " " & lblTimer4.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer4.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer4.Text.Replace("-", "")).Second)
                lblTimeEnd4.Text = timeDiff.ToString.Replace("-", "")
            Else
                ' A same-day start of 14:30:00 with now 14:10:00 gives -00:20:00, which is
                ' displayed as 00:20:00 and is then coloured red like any 20-minute span.
                Dim timeDiff = New TimeSpan(Now.Hour - CDate(Now.ToShortDateString & " " & lblTimer4.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer4.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer4.Text.Replace("-", "")).Second)
                lblTimeEnd4.Text = timeDiff.ToString.Replace("-", "")
            End If
            If (lblTimeEnd4.ForeColor <> Color.Red) Then
                If (TimeSpan.Parse(lblTimeEnd4.Text).TotalMinutes >= 20) Then
                    lblTimeEnd4.ForeColor = Color.Red
                End If
            Else
                If (TimeSpan.Parse(lblTimeEnd4.Text).TotalMinutes < 20) Then
                    lblTimeEnd4.ForeColor = Color.Black
                End If
            End If
        End If

        ' Slot five pairs lblTimer5 with lblTimeEnd5.
        If lblTimeEnd5.Visible Then
            If ((lblTimer5.Tag) <> Now.Date.ToString("dd/MM/yyyy")) Then
                Dim timeDiff = New TimeSpan(Now.Hour + 24 - CDate(Now.ToShortDateString & " " & lblTimer5.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer5.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer5.Text.Replace("-", "")).Second)
                lblTimeEnd5.Text = timeDiff.ToString.Replace("-", "")
            Else
                Dim timeDiff = New TimeSpan(Now.Hour - CDate(Now.ToShortDateString & " " & lblTimer5.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer5.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer5.Text.Replace("-", "")).Second)
                lblTimeEnd5.Text = timeDiff.ToString.Replace("-", "")
            End If
            ' A label that is already red skips the threshold test and goes straight to the
            ' under-20 check.
            If (lblTimeEnd5.ForeColor <> Color.Red) Then
                If (TimeSpan.Parse(lblTimeEnd5.Text).TotalMinutes >= 20) Then
                    lblTimeEnd5.ForeColor = Color.Red
                End If
            Else
                If (TimeSpan.Parse(lblTimeEnd5.Text).TotalMinutes < 20) Then
                    lblTimeEnd5.ForeColor = Color.Black
                End If
            End If
        End If

        ' Slot six pairs lblTimer6 with lblTimeEnd6.
        If lblTimeEnd6.Visible Then
            If ((lblTimer6.Tag) <> Now.Date.ToString("dd/MM/yyyy")) Then
                ' Both branches rebuild the start time from lblTimer6's text on every tick, so
                ' editing that text takes effect on the next tick.
                Dim timeDiff = New TimeSpan(Now.Hour + 24 - CDate(Now.ToShortDateString & " " & lblTimer6.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer6.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer6.Text.Replace("-", "")).Second)
                lblTimeEnd6.Text = timeDiff.ToString.Replace("-", "")
            Else
                Dim timeDiff = New TimeSpan(Now.Hour - CDate(Now.ToShortDateString & " " & lblTimer6.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer6.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer6.Text.Replace("-", "")).Second)
                lblTimeEnd6.Text = timeDiff.ToString.Replace("-", "")
            End If
            If (lblTimeEnd6.ForeColor <> Color.Red) Then
                If (TimeSpan.Parse(lblTimeEnd6.Text).TotalMinutes >= 20) Then
                    lblTimeEnd6.ForeColor = Color.Red
                End If
            Else
                If (TimeSpan.Parse(lblTimeEnd6.Text).TotalMinutes < 20) Then
                    lblTimeEnd6.ForeColor = Color.Black
                End If
            End If
        End If

        ' Slot seven pairs lblTimer7 with lblTimeEnd7.
        If lblTimeEnd7.Visible Then
            If ((lblTimer7.Tag) <> Now.Date.ToString("dd/MM/yyyy")) Then
                Dim timeDiff = New TimeSpan(Now.Hour + 24 - CDate(Now.ToShortDateString & " " & lblTimer7.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer7.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer7.Text.Replace("-", "")).Second)
                lblTimeEnd7.Text = timeDiff.ToString.Replace("-", "")
            Else
                Dim timeDiff = New TimeSpan(Now.Hour - CDate(Now.ToShortDateString & " " & lblTimer7.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer7.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer7.Text.Replace("-", "")).Second)
                lblTimeEnd7.Text = timeDiff.ToString.Replace("-", "")
            End If
            ' TimeSpan.Parse reads back the span text written just above, so that text must stay
            ' in TimeSpan's own format for the parse to succeed.
            If (lblTimeEnd7.ForeColor <> Color.Red) Then
                If (TimeSpan.Parse(lblTimeEnd7.Text).TotalMinutes >= 20) Then
                    lblTimeEnd7.ForeColor = Color.Red
                End If
            Else
                If (TimeSpan.Parse(lblTimeEnd7.Text).TotalMinutes < 20) Then
                    lblTimeEnd7.ForeColor = Color.Black
                End If
            End If
        End If

        ' Slot eight is the last block and pairs lblTimer8 with lblTimeEnd8.
        If lblTimeEnd8.Visible Then
            If ((lblTimer8.Tag) <> Now.Date.ToString("dd/MM/yyyy")) Then
                ' Example: a start of 23:59:59 dated yesterday with now 00:00:01 gives 0+24-23=1
                ' hour, 0-59=-59 minutes, 1-59=-58 seconds, which is 00:00:02.
                Dim timeDiff = New TimeSpan(Now.Hour + 24 - CDate(Now.ToShortDateString & " " & lblTimer8.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer8.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer8.Text.Replace("-", "")).Second)
                lblTimeEnd8.Text = timeDiff.ToString.Replace("-", "")
            Else
                Dim timeDiff = New TimeSpan(Now.Hour - CDate(Now.ToShortDateString & " " & lblTimer8.Text.Replace("-", "")).Hour, Now.Minute - CDate(Now.ToShortDateString & " " & lblTimer8.Text.Replace("-", "")).Minute, Now.Second - CDate(Now.ToShortDateString & " " & lblTimer8.Text.Replace("-", "")).Second)
                lblTimeEnd8.Text = timeDiff.ToString.Replace("-", "")
            End If
            If (lblTimeEnd8.ForeColor <> Color.Red) Then
                If (TimeSpan.Parse(lblTimeEnd8.Text).TotalMinutes >= 20) Then
                    lblTimeEnd8.ForeColor = Color.Red

                End If
            Else
                ' Like the other slots, the label stays red on every later tick until a recomputed
                ' span drops below 20 minutes.
                If (TimeSpan.Parse(lblTimeEnd8.Text).TotalMinutes < 20) Then
                    lblTimeEnd8.ForeColor = Color.Black

                End If
            End If
        End If
    End Sub

End Class
