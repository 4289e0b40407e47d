Partial Public Class frm_ProgramSettings
    ''' <summary>Account numbers, copies and screen positions take digits only.</summary>
    Private Sub txtWholeNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBoxAccount.KeyPress, txtPurchasesAccount.KeyPress, txtReturnPurchasesAccount.KeyPress, txtReturnSalesAccount.KeyPress, txtSalesAccount.KeyPress, txtTaxAccount.KeyPress, txtNumberOfCopies.KeyPress, txtXPosition.KeyPress, txtYPosition.KeyPress, txtCurancyPointCount.KeyPress
        Call numeric_(sender, e, ValidType.Number)
    End Sub

    ''' <summary>Amounts and rates take digits and the decimal point.</summary>
    Private Sub txtAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDeliveryCost.KeyPress, txtDeliveryValue.KeyPress, txtDescountValue.KeyPress, txtDiscountPer.KeyPress, txtPointValue.KeyPress
        Call numeric_(sender, e, ValidType.Dob)
    End Sub

    ''' <summary>Each check box shows its password box in plain text while checked.</summary>
    Private Sub chkShowPassword_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowBackupPassword.CheckedChanged, chkShowChngSalPricePass.CheckedChanged, chkShowDisComPass.CheckedChanged, cbopenCashPassword.CheckedChanged, cbpasswordOfDelete.CheckedChanged
        ' The backup password box is the default, so chkShowBackupPassword, the one sender the
        ' checks below don't name, keeps it; each later If replaces it for its own check box.
        Dim txt As TextBox = txtBackupPassword
        If sender Is chkShowChngSalPricePass Then txt = txtChangeSalePricePass
        If sender Is chkShowDisComPass Then txt = txtDiscountComboPass
        If sender Is cbopenCashPassword Then txt = txtopenCashPassword
        If sender Is cbpasswordOfDelete Then txt = txtDeleteHoldProductPassword
        ' Nothing as a Char is the null character, which a TextBox takes as no masking, so a
        ' checked box shows the text plainly. Unchecking, for example, cbopenCashPassword masks
        ' txtopenCashPassword with "*" again.
        txt.PasswordChar = If(CType(sender, CheckBox).Checked, Nothing, "*"c)
    End Sub
End Class
