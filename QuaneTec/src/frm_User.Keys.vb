Partial Public Class frm_User
    ''' <summary>
    ''' Enter in a password box turns a swiped card string into its number, as the other password
    ''' boxes do on KeyDown.
    ''' </summary>
    Private Sub txtPasswordBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExitFromSalesScreen.KeyPress, txtPWAddNewItem.KeyPress, txtPrintInvoice.KeyPress, txtPrintProforma.KeyPress, txtReceiptVouchaers.KeyPress, txtChangePrice.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim txt As TextBox = CType(sender, TextBox)
            txt.Text = GetPass(txt.Text.Length, txt.Text)
        End If
    End Sub

    Private Sub frmUser_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub
End Class
