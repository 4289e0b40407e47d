''' <summary>
''' Dialog that returns a chosen date: Insert copies the picker's value into Todate and closes with
''' OK, while Exit closes with Cancel and leaves Todate unchanged.
''' </summary>
Public Class frm_Calender
    Public Todate As Date = Now.Date
    Private Sub MonthCalendar1_DateChanged(sender As Object, e As DateRangeEventArgs)

    End Sub

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        Todate = DateTimePicker1.Value
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
