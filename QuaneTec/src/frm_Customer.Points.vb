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

    ''' <summary>
    ''' Gives the typed points to the customer's points card (the button is enabled for managers
    ''' only), added to what the card already holds and registered in the card's history.
    ''' </summary>
    Private Sub btn_CustGivePoint_Click(sender As Object, e As EventArgs) Handles btn_CustGivePoint.Click
        If tbPointCardAsVisaNumber.Text.Trim = "" OrElse Val(txtGivePoints.Text) = 0 Then Exit Sub
        Dim card As New ClsSysPoints With {.PointCardNo = tbPointCardAsVisaNumber.Text.Trim, .NewPointsValue = Val(txtGivePoints.Text)}
        If card.Give_Points() Then
            Customer.RigesterTranscionsPointsForCustomer(card.PointCardNo, card.NewPointsValue, "Given Points", 0, My.Settings.UserId, CompID, LocalBranchNo, CSModule.GetPos)
            txtGivePoints.Clear()
            GetCustomerPoint()
            Call New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0).ShowDialog()
        End If
    End Sub
End Class
