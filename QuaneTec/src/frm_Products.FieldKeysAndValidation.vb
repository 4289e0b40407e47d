' Filters keystrokes, reformats entered values and moves focus with Enter on the product form's
' fields. KeyPress handlers block unwanted characters by setting the key to Chr(0). Validating
' handlers rewrite the prices and the cost either as plain whole numbers or in the FormatDecimals
' format. The quantity handlers copy the current quantity into the start quantity while the stored
' CurrentQty is zero. A chain of KeyDown handlers walks focus through the barcode-label controls
' on Enter and ends back at the product number, and the cost and first price are checked against
' each other when either is left.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Digits, '.' and Backspace pass through. A second '.' is blocked unless some text is
    ''' selected, because typing over a selection that holds the existing point replaces it. sender
    ''' is an Object used late-bound, so Text and selectedText are resolved at run time.
    ''' </summary>
    Private Sub txtp_Price1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtp_Price1.KeyPress
        ' Allow digits 0 through 9, decimal, and Backspace. Disallow the use of the minus sign (-).
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or e.KeyChar = Convert.ToChar(Keys.Back) Then
            If (e.KeyChar = "." And sender.Text.IndexOf(".") <> -1 _
                And sender.selectedText = "") Then
                ' Setting KeyChar to Chr(0) swallows the keystroke, so the text box never receives
                ' it.
                e.KeyChar = Chr(0)
            End If
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtp_Price1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtp_Price1.KeyUp, txtp_Price2.KeyUp
    End Sub

    ''' <summary>
    ''' A price typed by hand starts the next change, so the notice of the last save goes, as it
    ''' does when a new barcode is left. A price that the code sets leaves it.
    ''' </summary>
    Private Sub txtp_Price1_TextChanged(sender As Object, e As EventArgs) Handles txtp_Price1.TextChanged
        ' Modified becomes true only through user edits and is cleared when code assigns Text, so
        ' the reformatting done in Validating does not hide the labels.
        If txtp_Price1.Modified Then
            lbl_SaveDone.Visible = False
            lbl_AddAnotherProduct.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Leaving the first price below the cost warns as leaving the cost does; the save then
    ''' refuses that cost.
    ''' </summary>
    Private Sub txtp_Price1_Leave(sender As Object, e As EventArgs) Handles txtp_Price1.Leave
        ' Val reads the leading number and gives 0 for blank text. With cost 5 and a blank price,
        ' 5 > 0 warns. Unlike leaving the cost, nothing is reset here. Leave fires before
        ' Validating, so the comparison sees the price as typed.
        If Val(txtCost.Text) > Val(txtp_Price1.Text) Then
            Call New frm_Msg(ChangeMessages("Costgratherthansaleprice"), False, 0).ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Convert.ToChar(45) and Convert.ToChar(46) are '-' and '.' again. Each of these may appear
    ''' once in txtAddQty. Unlike the price filters, a selection does not lift that limit, so typing
    ''' '-' over a selected '-' is still blocked.
    ''' </summary>
    Private Sub txtAddQty_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Allow digits 0 through 9, minus sign, decimal, and Backspace.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "-" Or e.KeyChar = "." _
             Or e.KeyChar = Convert.ToChar(45) Or e.KeyChar = Convert.ToChar(46) _
            Or e.KeyChar = Convert.ToChar(Keys.Back) Then
            ' Allow the minus sign only if it has not already been typed.

            If e.KeyChar = "-" And _
                Me.txtAddQty.Text.IndexOf("-") <> -1 Then
                ' Only the count of minus signs is checked, not their position, so '12-' can be
                ' typed, and Val later reads it as 12.
                e.KeyChar = Chr(0)
            End If

            ' Allow the decimal separator only if the decimal point has not already been typed.

            If e.KeyChar = "." And _
                Me.txtAddQty.Text.IndexOf(".") <> -1 Then
                e.KeyChar = Chr(0)
            End If
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' The sum starts from the stored CurrentQty, not from the box's current text, so leaving the
    ''' box again does not add twice. With CurrentQty 10 and 5 typed, the box shows 15 every time,
    ''' and -3 gives 7.
    ''' </summary>
    Private Sub txtAddQty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAddQty.Validating
        If txtAddQty.Text.Trim <> "" Then
            txtP_CurrentQty.Text = Val(CurrentQty) + Val(txtAddQty.Text)
        End If

        ' This runs even when the add box is blank, so the start quantity then takes whatever the
        ' current-quantity box already holds.
        If Val(CurrentQty) = 0 Then
            txtStartQty.Text = txtP_CurrentQty.Text
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the first price: no minus sign, and one point unless text is selected.
    ''' </summary>
    Private Sub txtp_Price2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtp_Price2.KeyPress
        ' Allow digits 0 through 9, decimal, and Backspace. Disallow the use of the minus sign (-).
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or e.KeyChar = Convert.ToChar(Keys.Back) Then
            If (e.KeyChar = "." And sender.Text.IndexOf(".") <> -1 _
                And sender.selectedText = "") Then
                e.KeyChar = Chr(0)
            End If
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtp_Price2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtp_Price2.Validating
        If txtp_Price2.Text <> "" Then
            ' The value is formatted with FormatDecimals, cut before its '.', and the formatted
            ' whole value is subtracted; zero means nothing remains after the point. With a
            ' two-decimal format, 12 gives '12.00', 12 - 12 = 0, and the box shows 12. 12.5 gives
            ' '12.50', 12 - 12.5 is not zero, and the box shows 12.50.
            If (Val(Val(txtp_Price2.Text).ToString(FormatDecimals).Substring(0, Val(txtp_Price2.Text).ToString(FormatDecimals).IndexOf("."))) - Val(Val(txtp_Price2.Text).ToString(FormatDecimals))) = 0 Then
                ' Assigning the Double to Text converts it with the default format, so a whole
                ' value shows with no decimals.
                txtp_Price2.Text = Val(txtp_Price2.Text)
            Else
                txtp_Price2.Text = Val(txtp_Price2.Text).ToString(FormatDecimals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rewrite as the second price. Leave has already compared the unformatted text against
    ''' the cost.
    ''' </summary>
    Private Sub txtp_Price1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtp_Price1.Validating
        If txtp_Price1.Text <> "" Then
            If (Val(Val(txtp_Price1.Text).ToString(FormatDecimals).Substring(0, Val(txtp_Price1.Text).ToString(FormatDecimals).IndexOf("."))) - Val(Val(txtp_Price1.Text).ToString(FormatDecimals))) = 0 Then
                txtp_Price1.Text = Val(txtp_Price1.Text)
            Else
                txtp_Price1.Text = Val(txtp_Price1.Text).ToString(FormatDecimals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter queues two Tab keystrokes to the active window, so focus skips the next control in tab
    ''' order and lands on the one after it.
    ''' </summary>
    Private Sub CB_scale_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CB_scale.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{TAB}")
        End If
    End Sub


    ''' <summary>
    ''' The current quantity takes no minus sign, unlike the add box, so a lower stock comes only
    ''' from adding a negative amount there.
    ''' </summary>
    Private Sub txtP_CurrentQty_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtP_CurrentQty.KeyPress
        ' Allow digits 0 through 9, decimal, and Backspace. Disallow the use of the minus sign (-).
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or e.KeyChar = Convert.ToChar(Keys.Back) Then
            If (e.KeyChar = "." And sender.Text.IndexOf(".") <> -1 _
                And sender.selectedText = "") Then
                e.KeyChar = Chr(0)
            End If
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' While CurrentQty is zero, a hand-typed current quantity is copied into the start quantity,
    ''' matching what leaving the add box does.
    ''' </summary>
    Private Sub txtP_CurrentQty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtP_CurrentQty.Validating
        If Val(CurrentQty) = 0 Then
            txtStartQty.Text = txtP_CurrentQty.Text
        End If
    End Sub

    Private Sub txtp_Price3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtp_Price3.Validating
        If txtp_Price3.Text <> "" Then
            ' Same whole-number test and formatting as the other prices.
            If (Val(Val(txtp_Price3.Text).ToString(FormatDecimals).Substring(0, Val(txtp_Price3.Text).ToString(FormatDecimals).IndexOf("."))) - Val(Val(txtp_Price3.Text).ToString(FormatDecimals))) = 0 Then
                txtp_Price3.Text = Val(txtp_Price3.Text)
            Else
                txtp_Price3.Text = Val(txtp_Price3.Text).ToString(FormatDecimals)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the other price boxes, working on whichever box is sender.
    ''' </summary>
    Private Sub txtp_Price3_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Allow digits 0 through 9, decimal, and Backspace. Disallow the use of the minus sign (-).
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or e.KeyChar = Convert.ToChar(Keys.Back) Then


            If (e.KeyChar = "." And sender.Text.IndexOf(".") <> -1 _
                And sender.selectedText = "") Then
                e.KeyChar = Chr(0)
            End If
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub


    Private Sub txtCost_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCost.Validating
        Dim frm_Msg As frm_Msg
        ' A cost above the first price is refused: after the message the cost becomes "0" and
        ' focus goes back to it, and e is not cancelled. With cost 8 and price 6, 8 > 6 resets the
        ' cost. With a blank price, Val gives 0, so any positive cost is reset.
        If Val(txtCost.Text) > Val(txtp_Price1.Text) Then
            frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("Costgratherthansaleprice"), False, 0)
            frm_Msg.ShowDialog()
            txtCost.Text = "0"
            txtCost.Focus()
        Else
            ' An accepted cost is shown in the same way as the prices, as a whole number or in
            ' FormatDecimals.
            If txtCost.Text <> "" Then
                If (Val(Val(txtCost.Text).ToString(FormatDecimals).Substring(0, Val(txtCost.Text).ToString(FormatDecimals).IndexOf("."))) - Val(Val(txtCost.Text).ToString(FormatDecimals))) = 0 Then
                    txtCost.Text = Val(txtCost.Text)
                Else
                    txtCost.Text = Val(txtCost.Text).ToString(FormatDecimals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' As the sub-category link: the main categories' screen, then the main categories anew.
    ''' </summary>
    Private Sub ll_MainCat_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ll_MainCat.LinkClicked
        ' IsLoaded keeps a second copy from opening. ShowDialog blocks, so the combo and the
        ' product tree reload only after the screen closes and pick up any changes made there.
        If IsLoaded("frm_MainCategory") = False Then
            Dim fm As New frm_MainCategory
            fm.ShowDialog()
            gModule.FillMainCategoryCombo(cmbMainCatName, CInt(cmbBranches.SelectedValue))
            Load_TreeProducts()
        End If
    End Sub
    Private Sub ll_SubCat_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ll_SubCat.LinkClicked
        If IsLoaded("frm_SubCategory") = False Then
            Dim fm As frm_SubCategory
            fm = New frm_SubCategory
            fm.ShowDialog()
            ' The sub-category list is refilled for the selected main category, variables.CompID
            ' and the selected branch.
            gModule.FillSubCategoryCombo(cmbMainCatName.SelectedValue, cmbSubCatName, variables.CompID, cmbBranches.SelectedValue, False)
            Load_TreeProducts()
        End If
    End Sub

    Private Sub dtp_DateDayCount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtp_DateDayCount.Validating
        Dim frm_Msg As frm_Msg
        ' This literal is the masked box's text with nothing typed, so an empty date skips every
        ' check.
        If dtp_DateDayCount.Text <> "   /   /" Then
            If IsDate(dtp_DateDayCount.Text) = False Then
                frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("Pleaseenteravaliddate"), False, 0)
                frm_Msg.ShowDialog()
                dtp_DateDayCount.Focus()
                dtp_DateDayCount.SelectAll()
            Else
                ' The text converts implicitly to Date with the current culture, the same way
                ' IsDate judged it.
                Dim d1 As Date = dtp_DateDayCount.Text
                Dim d2 = DateAndTime.Now.Date
                ' The short date string converts back to a Date for the comparison, so today is
                ' refused as well as earlier days, and only a later date passes without the
                ' message.
                If d1 <= d2.ToShortDateString Then
                    frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("Historyexpiredentrance"), False, 0)
                    frm_Msg.ShowDialog()
                    dtp_DateDayCount.Focus()
                    dtp_DateDayCount.SelectAll()
                End If
            End If
        End If
    End Sub

    Private Sub txtP_No1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtP_No1.Validating
        ' txtP_EDesc1 is cleared first, then GetProductInformations is called with the trimmed
        ' number, 0 and True.
        If Trim(txtP_No1.Text) <> "" Then
            txtP_EDesc1.Text = ""
            GetProductInformations(Trim(txtP_No1.Text), 0, True)
        End If
    End Sub

    Private Sub txtP_No1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtP_No1.KeyDown
        ' Enter moves focus along a fixed chain of label-printing controls. Each handler names its
        ' successor, so inserting a control means changing the handler before it.
        If e.KeyData = Keys.Enter Then
            cb_PrintCompany.Focus()
        End If
    End Sub

    Private Sub cb_PrintCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb_PrintCompany.KeyDown
        If e.KeyData = Keys.Enter Then
            txtCompanyName.Focus()
        End If
    End Sub

    Private Sub txtCompanyName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompanyName.KeyDown
        If e.KeyData = Keys.Enter Then
            cb_PName.Focus()
        End If
    End Sub

    Private Sub cb_PName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb_PName.KeyDown
        If e.KeyData = Keys.Enter Then
            cb_Price.Focus()
        End If
    End Sub

    Private Sub cb_Price_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb_Price.KeyDown
        If e.KeyData = Keys.Enter Then
            cb_PPrintBarcode.Focus()
        End If
    End Sub

    Private Sub cb_PPrintBarcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb_PPrintBarcode.KeyDown
        If e.KeyData = Keys.Enter Then
            cb_PrintCode.Focus()
        End If
    End Sub

    Private Sub cb_PrintCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb_PrintCode.KeyDown
        If e.KeyData = Keys.Enter Then
            cb_PrintPhoneNo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each print checkbox in the chain is followed by the text box whose value it prints.
    ''' </summary>
    Private Sub cb_PrintPhoneNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb_PrintPhoneNo.KeyDown
        If e.KeyData = Keys.Enter Then
            txtPhoneNo.Focus()
        End If
    End Sub

    Private Sub txtPhoneNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPhoneNo.KeyDown
        If e.KeyData = Keys.Enter Then
            cb_PrintNote.Focus()
        End If
    End Sub

    Private Sub cb_PrintNote_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb_PrintNote.KeyDown
        If e.KeyData = Keys.Enter Then
            txtNote.Focus()
        End If
    End Sub
    Private Sub txtNote_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote.KeyDown
        If e.KeyData = Keys.Enter Then
            cb_PrintOnSave.Focus()
        End If
    End Sub

    Private Sub cb_PrintOnSave_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb_PrintOnSave.KeyDown
        If e.KeyData = Keys.Enter Then
            txtQtyPrint.Focus()
        End If
    End Sub

    Private Sub txtQtyPrint_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQtyPrint.KeyDown
        If e.KeyData = Keys.Enter Then
            ' Focus goes through FocusLabelTypeKeepChoice rather than a plain Focus call, so that
            ' reaching a radio button does not change the chosen label type.
            FocusLabelTypeKeepChoice(RB_A4)
        End If
    End Sub


    Private Sub RB_A4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RB_A4.KeyDown
        If e.KeyData = Keys.Enter Then
            FocusLabelTypeKeepChoice(RB_A10)
        End If
    End Sub
    Private Sub RB_A10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RB_A10.KeyDown
        If e.KeyData = Keys.Enter Then
            FocusLabelTypeKeepChoice(RB_ShilfTag)
        End If
    End Sub

    ''' <summary>
    ''' All three checked states are saved before rb is focused and written back afterwards. For
    ''' example, with A10 chosen and focus moving to A4, if focusing A4 checks it, the restore sets
    ''' A4 to False and A10 to True again.
    ''' </summary>
    Private Sub FocusLabelTypeKeepChoice(ByVal rb As RadioButton)
        Dim a4 As Boolean = RB_A4.Checked
        Dim a10 As Boolean = RB_A10.Checked
        Dim shelf As Boolean = RB_ShilfTag.Checked
        rb.Focus()
        RB_A4.Checked = a4
        RB_A10.Checked = a10
        RB_ShilfTag.Checked = shelf
    End Sub
    ''' <summary>
    ''' The last label type leads to the print button, which is not a radio button, so a plain Focus
    ''' call is enough here.
    ''' </summary>
    Private Sub RB_ShilfTag_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RB_ShilfTag.KeyDown
        If e.KeyData = Keys.Enter Then
            btn_PrintBarcode2.Focus()
        End If
    End Sub

    Private Sub btn_PrintBarcode2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn_PrintBarcode2.KeyDown
        If e.KeyData = Keys.Enter Then
            btn_SaveBarcodeOption.Focus()
        End If
    End Sub
    Private Sub btn_SaveBarcodeOption_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn_SaveBarcodeOption.KeyDown
        If e.KeyData = Keys.Enter Then
            CB_BarcodrMainCat.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The chain alternates between each category filter's checkbox and its drop-down before
    ''' reaching the print-quantity buttons.
    ''' </summary>
    Private Sub CB_BarcodrMainCat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CB_BarcodrMainCat.KeyDown
        If e.KeyData = Keys.Enter Then
            ddl_BarcodeMainCat.Focus()
        End If
    End Sub
    Private Sub ddl_BarcodeMainCat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ddl_BarcodeMainCat.KeyDown
        If e.KeyData = Keys.Enter Then
            CB_BarcodeSubCat.Focus()
        End If
    End Sub
    Private Sub CB_BarcodeSubCat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CB_BarcodeSubCat.KeyDown
        If e.KeyData = Keys.Enter Then
            ddl_BarcodeSubCat.Focus()
        End If
    End Sub
    Private Sub ddl_BarcodeSubCat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ddl_BarcodeSubCat.KeyDown
        If e.KeyData = Keys.Enter Then
            Btn_PrintBarcodeQty.Focus()
        End If
    End Sub
    Private Sub Btn_PrintBarcodeQty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Btn_PrintBarcodeQty.KeyDown
        If e.KeyData = Keys.Enter Then
            Btn_PrintBarcodeQtyGenerate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After the generate button, the chain moves on to the item name, country and date fields of
    ''' the other label.
    ''' </summary>
    Private Sub Btn_PrintBarcodeQtyGenerate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Btn_PrintBarcodeQtyGenerate.KeyDown
        If e.KeyData = Keys.Enter Then
            Txt_ItemName.Focus()
        End If
    End Sub

    Private Sub Txt_ItemName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_ItemName.KeyDown
        If e.KeyData = Keys.Enter Then
            txt_CuntryBorn.Focus()
        End If
    End Sub
    Private Sub txt_CuntryBorn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_CuntryBorn.KeyDown
        If e.KeyData = Keys.Enter Then
            mtb_StartDate.Focus()
        End If
    End Sub
    Private Sub mtb_StartDate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mtb_StartDate.KeyDown
        If e.KeyData = Keys.Enter Then
            mtb_EndDate.Focus()
        End If
    End Sub
    Private Sub mtb_EndDate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mtb_EndDate.KeyDown
        If e.KeyData = Keys.Enter Then
            btn_print4f6.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Keys typed on the cost list's Show and Excel buttons or on the item-movement button build up
    ''' a string, and Backspace clears it. Either maintenance code of Branchs shows the maintenance
    ''' buttons that the load hides.
    ''' </summary>
    Private Sub Btn_Show_KeyDown(sender As Object, e As KeyEventArgs) Handles Btn_Show.KeyDown, btn_ExportToExcel2.KeyDown, btn_RunRpt.KeyDown
        ' keyDownStrting is one form-level buffer shared by all three buttons, so keys typed on
        ' any of them build the same string. Convert.ToChar of a letter or digit key code gives
        ' that upper-case character. Only Backspace empties the buffer.
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If
        ' The whole trimmed, upper-cased buffer must equal a code, so after a wrong key Backspace
        ' is needed before trying again. Once shown, the buttons stay visible.
        If keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer Or keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer2 Then
            btn_DeleteZeroQuantity.Visible = True
            btn_DeleteZeroCost.Visible = True
            Btn_EditPriceByCost.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on the stock count's barcode goes on to its quantity, and Enter on the quantity adds
    ''' the count, as the Add button does.
    ''' </summary>
    Private Sub txtSearchBarcod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchBarcod.KeyDown
        If e.KeyData = Keys.Enter Then
            ' The stock-count barcode goes straight to its quantity, skipping the tab order.
            txtCurrentQuantity.Focus()
        End If
    End Sub
    Private Sub txtCurrentQuantity_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCurrentQuantity.KeyDown
        If e.KeyData = Keys.Enter Then
            ' btn_Add_Click is called directly with this box as sender, so adding works without
            ' the button gaining focus.
            btn_Add_Click(sender, e)
        End If
    End Sub

    Private Sub btn_print4f6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn_print4f6.KeyDown
        If e.KeyData = Keys.Enter Then
            ' Enter on the last print button returns to the product number, closing the chain
            ' where it began.
            txtP_No1.Focus()
        End If
    End Sub


End Class
