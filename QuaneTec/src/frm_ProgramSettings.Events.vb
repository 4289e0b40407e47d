Imports POSBuissnes
Partial Public Class frm_ProgramSettings
    ''' <summary>The account numbers and their save are open while account integration is checked.</summary>
    Private Sub CB_AccIntegration_CheckedChanged(sender As Object, e As EventArgs) Handles CB_AccIntegration.CheckedChanged
        For Each c As Control In New Control() {txtBoxAccount, txtSalesAccount, txtReturnSalesAccount, txtTaxAccount, txtPurchasesAccount, txtReturnPurchasesAccount, btn_SaveAccInteg, btn_UndoAccInteg}
            c.Enabled = CB_AccIntegration.Checked
        Next
    End Sub

    ''' <summary>
    ''' Typing MASTER while a Back button has focus shows the tax-button option (saved as ID 98),
    ''' as on the supermarket settings; Backspace starts the word again.
    ''' </summary>
    Private Sub btnBack_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_Back6.KeyDown, btn_InvoiceBack.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If
        If keyDownStrting.Trim = "MASTER" Then
            lbl_ShowTaxButton.Visible = True
            cmdShoTaxButton.Visible = True
        End If
    End Sub

    ''' <summary>Escape on the Back button leaves the screen, as its click does.</summary>
    Private Sub btn_Back6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles btn_Back6.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then Me.Close()
    End Sub

    ''' <summary>The display's position is read only while the customer display is active.</summary>
    Private Sub cmdDesplayScreenActivity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdDesplayScreenActivity.SelectedIndexChanged
        displayActivity = If(cmdDesplayScreenActivity.SelectedIndex = 0, 1, 0)
        txtXPosition.Enabled = (displayActivity = 1)
        txtYPosition.Enabled = (displayActivity = 1)
    End Sub

    ''' <summary>The display's port and line size are read only while the COM display is active.</summary>
    Private Sub cmbDisplayScreenCom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDisplayScreenCom.SelectedIndexChanged
        DisplayScreenCom = If(cmbDisplayScreenCom.SelectedIndex = 0, 1, 0)
        Cmb_DisplayCom.Enabled = (DisplayScreenCom = 1)
        txtDisplayComSize.Enabled = (DisplayScreenCom = 1)
    End Sub

    ''' <summary>The order screen's position and resolution are read only while it is shown.</summary>
    Private Sub cmbShowOrderSecreen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbShowOrderSecreen.SelectedIndexChanged
        For Each c As Control In New Control() {txtOrderXPosition, txtOrderYPosition, Cmb_OrderInformationResolution}
            c.Enabled = (cmbShowOrderSecreen.SelectedIndex = 0)
        Next
    End Sub

    ''' <summary>The highest order number counts only while orders are numbered by order (index 1).</summary>
    Private Sub cmbOrderNumberingMethod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrderNumberingMethod.SelectedIndexChanged
        Num_MaxOrderNumber.Enabled = (cmbOrderNumberingMethod.SelectedIndex = 1)
    End Sub

    ''' <summary>Each combo keeps the form's field that holds its choice, stored as the saves store it.</summary>
    Private Sub PrinterChoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdCashPrinterName.SelectedIndexChanged, cmdPrinterName.SelectedIndexChanged, cmdPrinterNameRP.SelectedIndexChanged, cmdPrintInternalReportOfHoldTable.SelectedIndexChanged, cmdProductPrice.SelectedIndexChanged
        If sender Is cmdCashPrinterName Then CashPrinterName = cmdCashPrinterName.Text
        If sender Is cmdPrinterName Then printername = cmdPrinterName.Text
        If sender Is cmdPrinterNameRP AndAlso cmdTypeOfPriceRP.SelectedIndex = 1 Then printerNameWithoutTDS = cmdPrinterNameRP.Text
        If sender Is cmdPrinterNameRP AndAlso cmdTypeOfPriceRP.SelectedIndex <> 1 Then printerNameWithTDS = cmdPrinterNameRP.Text
        If sender Is cmdPrintInternalReportOfHoldTable Then PrintInternalReportOfHoldTable = If(cmdPrintInternalReportOfHoldTable.SelectedIndex = 0, 1, 0)
        If sender Is cmdProductPrice Then priceInSell = cmdProductPrice.SelectedIndex
    End Sub

    ''' <summary>The delivery cost takes the delivery's tax while it has none of its own.</summary>
    Private Sub cmbDelvTaxPer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDelvTaxPer.SelectedIndexChanged
        If cmbDelvCostTaxPer.SelectedIndex = -1 AndAlso cmbDelvCostTaxPer.Items.Count > cmbDelvTaxPer.SelectedIndex Then cmbDelvCostTaxPer.SelectedIndex = cmbDelvTaxPer.SelectedIndex
    End Sub

    ''' <summary>Settings read elsewhere (arrSetting) follow the point chosen in the list.</summary>
    Private Sub cmdPoints_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdPoints.SelectedIndexChanged
        If cmdPoints.SelectedIndex = -1 OrElse TypeOf cmdPoints.SelectedValue Is DataRowView Then Exit Sub
        arrSetting = programsettings.GetAllSettings(cmdPoints.SelectedValue.ToString, CompID, LocalBranchNo)
    End Sub

    ''' <summary>The second invoice's copies count only while more than one copy is printed.</summary>
    Private Sub nudNoOfCopy_ValueChanged(sender As Object, e As EventArgs) Handles nudNoOfCopy.ValueChanged
        nudNoOfCopy2.Enabled = nudNoOfCopy.Value > 1
    End Sub

    Private Sub txtDeleteHoldProductPassword_TextChanged(sender As Object, e As EventArgs) Handles txtDeleteHoldProductPassword.TextChanged
        deletePassword = txtDeleteHoldProductPassword.Text
    End Sub

    Private Sub txtDescountValue_TextChanged(sender As Object, e As EventArgs) Handles txtDescountValue.TextChanged
        descountValue = txtDescountValue.Text
    End Sub

    ''' <summary>
    ''' The sale screen divides by the point value, so while points are active the points are saved
    ''' only with a point value other than 0.
    ''' </summary>
    Private Sub PointBoxes_TextChanged(sender As Object, e As EventArgs) Handles txtPointValue.TextChanged, txtCurancyPointCount.TextChanged, CB_ActiveSalesPoints.CheckedChanged
        btn_SavePoint.Enabled = Not CB_ActiveSalesPoints.Checked OrElse Val(txtPointValue.Text) <> 0
    End Sub

    ''' <summary>A discount rate above 100 is refused, as the purchase screen refuses it.</summary>
    Private Sub txtDiscountPer_TextChanged(sender As Object, e As EventArgs) Handles txtDiscountPer.TextChanged
        btn_SaveSalesScreenSettings.Enabled = Val(txtDiscountPer.Text) <= 100
    End Sub

    Private Sub txtDiscountPer_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDiscountPer.Validating
        If Val(txtDiscountPer.Text) > 100 Then
            e.Cancel = True
            Call New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0).ShowDialog()
        End If
    End Sub

    ''' <summary>Choosing a part of the sale screen shows its colours; the group buttons also show their image size.</summary>
    Private Sub cmdSellScreen_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdSellScreen.SelectionChangeCommitted
        Dim parts As GroupBox() = {S1, S2, S3, S4, S5, S6, S7}
        For i As Integer = 0 To parts.Length - 1
            parts(i).Visible = (i = cmdSellScreen.SelectedIndex)
        Next
        ShowHideImgSize(cmdSellScreen.SelectedIndex = 1)
    End Sub
End Class
