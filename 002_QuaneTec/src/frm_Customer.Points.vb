Partial Public Class frm_Customer
    Private Sub txtGivePoints_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGivePoints.KeyPress
        numeric_(txtGivePoints, e, ValidType.Number)
    End Sub

    ''' <summary>Shows the points history of the customer's points card.</summary>
    Private Sub btn_HistoryPoints_Click(sender As Object, e As EventArgs) Handles btn_HistoryPoints.Click
        Using frm As New Frm_HistoryPoints(tbPointCardAsVisaNumber.Text, txtCustNo.Text)
            frm.ShowDialog()
        End Using
    End Sub
End Class
