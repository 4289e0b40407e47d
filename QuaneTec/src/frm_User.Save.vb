Imports POSDataAccess

Partial Public Class frm_User
    ''' <summary>What Save does: add the user shown or update it (the user groups screen's states).</summary>
    Private Enum BtnState
        ''' <summary>
        ''' opr holds one of these values while a card is being edited; after a save it is reset to
        ''' 0, which matches neither state.
        ''' </summary>
        ADDNEW = 1
        UPDATE_ = 2
    End Enum

    ''' <summary>Choosing a user in the tree shows the card and permissions of that user.</summary>
    Private Sub TreeUser_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeUser.AfterSelect
        ' AfterSelect fires for any node picked, so group nodes built by Load_TreeUsers also reach
        ' fillDataInForm, not only user nodes.
        fillDataInForm()
    End Sub

    ''' <summary>An empty card for the next user number (the last number plus one).</summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        ' Setting opr first is what lets btnSave_Click run its add branch for this card.
        opr = BtnState.ADDNEW
        ' Text boxes and check boxes on every tab are blanked, except the two password-show check
        ' boxes, which keep their state.
        ClearComponetns()
        EnableControls()
        ' This is the same single-space value that the save passes as the old name when adding, so
        ' new and updated users are validated alike.
        oldName = " "
        RB_Available.Checked = True
        cmbEndShift.SelectedIndex = 0
        ' The next number is the last stored serial plus one, e.g. a last serial of 41 shows 42 on
        ' the new card.
        txtUserID.Text = Val(UserData.SelectLastSrl_User(CompID, cmbBranches.SelectedValue)) + 1
        txtUserName.Focus()
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        ' With no user shown there is nothing to update, so the form stays in its current state.
        If txtUserID.Text = "" Then Exit Sub
        opr = BtnState.UPDATE_
        EnableControls()
        ' The ID is locked during an update because UpdateUser uses it to find the row to change.
        txtUserID.Enabled = False
    End Sub

    ''' <summary>
    ''' Saves the card: the user row, then the permissions row. A password other than "1" is
    ''' stored with Encrypt, the form in which the login looks it up and fillDataInForm decrypts it.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        ' Save does nothing until New or Update has set opr, so a second click after saving is
        ' ignored.
        If opr <> BtnState.ADDNEW AndAlso opr <> BtnState.UPDATE_ Then Exit Sub
        If CheckEmptyText(txtUserID) OrElse CheckEmptyText(txtUserName) OrElse CheckEmptyText(txtPassword) Then Exit Sub
        ' The comparison is exact and untrimmed, so "abc" and "abc " count as different.
        If txtPassword.Text <> txtConfirmPW.Text Then
            Call New frm_Msg(ChangeMessages("Passwordandpasswordconfirmationarenotmatched"), False, MsgBoxStyle.OkOnly).ShowDialog()
            Exit Sub
        End If
        Dim branch As Integer = cmbBranches.SelectedValue
        ' On update the user's current name is passed so that keeping it does not count as already
        ' used.
        If Not UserData.userLoginName_Validation(txtUserName.Text, CompID, branch, If(opr = BtnState.UPDATE_, oldName, " ")) Then
            Call New frm_Msg(ChangeMessages("WorningThisnameAlreadyUsed"), False, MsgBoxStyle.OkOnly).ShowDialog()
            Exit Sub
        End If
        ' Only the "1" test trims, so " 1 " is stored as "1", while any other password is
        ' encrypted exactly as typed.
        Dim pw As String = If(txtPassword.Text.Trim = "1", "1", POSDataAccess.SharedModule.Encrypt(txtPassword.Text))
        ' UserStatus is 1 for available and 0 otherwise.
        UserStatus = If(RB_Available.Checked, 1, 0)
        Dim id As Integer = Val(txtUserID.Text)
        If opr = BtnState.ADDNEW Then
            ' The user row is written first, and the permissions row follows under the same id.
            UserData.AddUser(id, txtUserName.Text, pw, txtFullName.Text, cmbUserType.SelectedValue, UserStatus, tbPhoneNo.Text, tbAddress.Text, tbEmail.Text, txtBirthDate.Value, txtHireDate.Value, cmbLang.SelectedValue, txtImgPath.Text, My.Settings.UserId, cmbEndShift.SelectedIndex, CompID, branch)
            ' This call passes no colour texts and no txtPWDBtnSplit, and it passes CB_TaxFree as
            ' a Boolean.
            UserData.AddUserPermission(id, txtStaffMealPassword.Text, txtSamplePassword.Text, txtReturnProductPassword.Text, txtDeleteItemOfGrid.Text, txtMaxDisCoun_Per.Text, txtOpenCashPassword.Text,
                CB_AllowOpenCash.Checked, txtWastedPassword.Text, CB_AllowStaffMeal.Checked, CB_AllowSample.Checked, CB_AllowReturnOperation.Checked, CB_AllowWasted.Checked,
                CB_AllowMaxDisCounPer.Checked, CB_PrintInvoiceCh.Checked, txtPrintInvoice.Text, CB_AllowEditOperation.Checked, CB_AllowDeleteOperation.Checked, CB_AllowAddOperation.Checked,
                txtReceiptVouchaers.Text, CB_AllowReceiptVouchaers.Checked, txtPWAddNewItem.Text, CB_AllowAddNewItem.Checked, txtPrintProforma.Text, CB_AllowPrintProforma.Checked,
                txtChangePrice.Text, CB_AllowChangPrice.Checked, CB_CreditLimit.Checked, CB_AllowChangeSalePrice.Checked, txtChangeSalePrice.Text, CB_ChangeTotal.Checked, CB_PrintGiftVoucher.Checked,
                CB_OnlyReturnProcess.Checked, CB_AddIssues.Checked, CB_AddPurchases.Checked, CB_AddReceipts.Checked, CB_AddReturnPurchases.Checked, CB_AddTransfer.Checked, CB_AllowPrintBarcode.Checked,
                txtExitFromSalesScreen.Text, CB_GetBackup.Checked, txtClearItems.Text, CB_SalesReports.Checked, CB_ChangePermitions.Checked, CB_ManufacturingQty.Checked,
                Val(txt_Gift.Text), CB_AllowGift.Checked, CB_ReceivablesSales.Checked, CB_ShowStoreSale.Checked, CB_ShowProducts.Checked, txtPwdChangeQty.Text, txtNoinvoicePrinted.Text, CompID, branch, CB_TaxFree.Checked)
        Else
            ' Here the id follows the image path in the argument list and identifies the row to
            ' update.
            UserData.UpdateUser(txtUserName.Text, pw, txtFullName.Text, cmbUserType.SelectedValue, UserStatus, tbPhoneNo.Text, tbAddress.Text, tbEmail.Text, txtBirthDate.Value, txtHireDate.Value, cmbLang.SelectedValue, txtImgPath.Text, id, cmbEndShift.SelectedIndex, CompID, branch)
            ' This call also saves the two ARGB colour texts set by the colour buttons and
            ' txtPWDBtnSplit, and it passes tax-free as 1 or 0.
            UserData.UpdateUserPermission(id, txtStaffMealPassword.Text, txtSamplePassword.Text, txtReturnProductPassword.Text, txtDeleteItemOfGrid.Text, txtMaxDisCoun_Per.Text, txtOpenCashPassword.Text,
                CB_AllowOpenCash.Checked, txtWastedPassword.Text, CB_AllowStaffMeal.Checked, CB_AllowSample.Checked, CB_AllowReturnOperation.Checked, CB_AllowWasted.Checked,
                CB_AllowMaxDisCounPer.Checked, CB_PrintInvoiceCh.Checked, txtPrintInvoice.Text, CB_AllowEditOperation.Checked, CB_AllowDeleteOperation.Checked, CB_AllowAddOperation.Checked,
                txtReceiptVouchaers.Text, CB_AllowReceiptVouchaers.Checked, txtPWAddNewItem.Text, CB_AllowAddNewItem.Checked, txtPrintProforma.Text, CB_AllowPrintProforma.Checked,
                txtChangePrice.Text, CB_AllowChangPrice.Checked, CB_CreditLimit.Checked, CB_AllowChangeSalePrice.Checked, txtChangeSalePrice.Text, CB_ChangeTotal.Checked, CB_PrintGiftVoucher.Checked,
                CB_OnlyReturnProcess.Checked, CB_AddIssues.Checked, CB_AddPurchases.Checked, CB_AddReceipts.Checked, CB_AddReturnPurchases.Checked, CB_AddTransfer.Checked, CB_AllowPrintBarcode.Checked,
                txtExitFromSalesScreen.Text, CB_GetBackup.Checked, txtClearItems.Text, CB_SalesReports.Checked, CB_ChangePermitions.Checked, CB_ManufacturingQty.Checked,
                Val(txt_Gift.Text), CB_AllowGift.Checked, CB_ReceivablesSales.Checked, CB_ShowStoreSale.Checked, CB_ShowProducts.Checked, txt_BackgrondHold.Text, txt_CaptnNameColor.Text,
                txtPWDBtnSplit.Text, txtPwdChangeQty.Text, txtNoinvoicePrinted.Text, CompID, branch, If(CB_TaxFree.Checked, 1, 0))
        End If
        ' The message key is chosen from opr, so it must be read before opr is reset on the next
        ' line.
        Call New frm_Msg(ChangeMessages(If(opr = BtnState.ADDNEW, "SavedSuccessfully", "UpdateSuccessfully")), False, MsgBoxStyle.OkOnly).ShowDialog()
        opr = 0
        ClearComponetns()
        ' The form goes back to read-only until New or Update is clicked again.
        DisableControls()
        ' The tree is rebuilt so that a new or renamed user appears under its group.
        Load_TreeUsers()
    End Sub

    ''' <summary>The chosen user type is kept as the group that the card shows.</summary>
    Private Sub cmbUserType_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbUserType.SelectionChangeCommitted
        ' This stores the combo's position in its list, not the group's ID.
        UserGroupIndex = cmbUserType.SelectedIndex
    End Sub

    ''' <summary>
    ''' Only the direct children of each tab are enabled, which mirrors DisableControls.
    ''' </summary>
    Private Sub EnableControls()
        For Each page As TabPage In TabControl1.TabPages
            For Each c As Control In page.Controls
                c.Enabled = True
            Next
        Next
    End Sub
End Class
