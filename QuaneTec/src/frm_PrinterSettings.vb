''' <summary>
''' A modal chooser that closes as soon as any button is clicked, because each button sets its own
''' DialogResult (Yes, No, Ignore, OK, Retry or Abort), which the caller reads to decide what to do.
''' Setting Flag before showing shrinks the form to a compact layout and hides the by-invoice group.
''' </summary>
Public Class frm_PrinterSettings

    ''' <summary>
    ''' Read only once, in the Load handler, which then resets it to False, so the caller must set
    ''' it before each showing that needs the compact layout.
    ''' </summary>
    Public Property Flag As Boolean = False
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Me.DialogResult = DialogResult.Yes
    End Sub

    Private Sub btnPrivew_Click(sender As Object, e As EventArgs) Handles btnPrivew.Click
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub BtnCryByInvNo_Click(sender As Object, e As EventArgs) Handles BtnCryByInvNo.Click
        Me.DialogResult = DialogResult.Ignore
    End Sub

    Private Sub BtnPrintByInvNo_Click(sender As Object, e As EventArgs) Handles BtnPrintByInvNo.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frm_PrinterSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Flag = True Then
                Flag = False
                Me.Size = New Point(238, 159)
                GB_ByInvNo.Visible = False
                GB_ByDate.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPrintReturn_Click1(sender As Object, e As EventArgs) Handles btnPrintReturn.Click
        Me.DialogResult = DialogResult.Retry
    End Sub

    Private Sub btnPrivewReturn_Click(sender As Object, e As EventArgs) Handles btnPrivewReturn.Click
        Me.DialogResult = DialogResult.Abort
    End Sub
End Class
