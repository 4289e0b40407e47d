' Saves the general settings tab for the selected point. The save button handler first checks that
' a point is chosen. It then turns combo box indices and check boxes into setting values and
' writes each one through programsettings.SaveSetting. Every call uses the same key: the selected
' point's value, a numeric setting code, CompID and LocalBranchNo. Several combos are inverted, so
' index 0 stores 1 and index 1 stores 0. Once the checks are done, User.FillSettingsOfProgram
' receives the program's setting variables, whether or not anything was saved.
Imports CrystalDecisions.Shared
Imports POSBuissnes
Partial Public Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles the general Save button. Either one warning is shown or the whole set of settings is
    ''' written and a success message follows, never both.
    ''' </summary>
    Private Sub btn_SaveGeneral_Click(sender As Object, e As EventArgs) Handles btn_SaveGeneral.Click
        ' An index of -1 means no point is chosen. Every SaveSetting call below uses
        ' cmdPoints.SelectedValue.ToString as its key, and SelectedValue is Nothing without a
        ' selection, so this check must come before any save.
        If cmdPoints.SelectedIndex = -1 Then
            ' The message language follows InterfaceLanguage. frm_Msg is shown modally, so the
            ' handler waits until the user closes it.
            If InterfaceLanguage = InterfaceArabic Then
                Dim frmMsg As frm_Msg = New frm_Msg("الرجاء اختيار رقم النقطة", False, 0)
                Call frmMsg.ShowDialog()
            Else
                Dim frmMsg As frm_Msg = New frm_Msg("Please choose the point number", False, 0)
                Call frmMsg.ShowDialog()
            End If
        Else

            ' Direct mapping: index 0 stores 0 and index 1 stores 1. Any other index, such as -1,
            ' leaves priceInSell at its previous value, and that old value is then saved.
            If cmdProductPrice.SelectedIndex = 0 Then
                priceInSell = 0
            ElseIf cmdProductPrice.SelectedIndex = 1 Then
                priceInSell = 1
            End If

            ' Inverted mapping: the first item (index 0) stores 1 and the second stores 0. Anyone
            ' reading code "84" back must apply the same reversal.
            If cmbOpenCashVisiblity.SelectedIndex = 0 Then

                openCashVisiblity = 1
            ElseIf cmbOpenCashVisiblity.SelectedIndex = 1 Then

                openCashVisiblity = 0
            End If

            ' Inverted like the cash visibility combo, so index 0 gives openCashType = 1, which is
            ' saved under code "83".
            If cmbOpenCashType.SelectedIndex = 0 Then

                openCashType = 1
            ElseIf cmbOpenCashType.SelectedIndex = 1 Then

                openCashType = 0
            End If

            ' Inverted: index 0 sets FlavorShow to 1 and index 1 sets it to 0, which is then saved
            ' under code "35".
            If cmdFlavorScreen.SelectedIndex = 0 Then

                FlavorShow = 1
            ElseIf cmdFlavorScreen.SelectedIndex = 1 Then

                FlavorShow = 0
            End If

            ' Direct mapping, so the index equals the stored systemType. An unselected combo keeps
            ' the prior value.
            If cmdSystemType.SelectedIndex = 0 Then

                systemType = 0
            ElseIf cmdSystemType.SelectedIndex = 1 Then

                systemType = 1
            End If

            ' Direct mapping for the sales report language, which is saved under code "17".
            If cmdLanguageOfSalesReport.SelectedIndex = 0 Then

                languageofSalesReport = 0
            ElseIf cmdLanguageOfSalesReport.SelectedIndex = 1 Then

                languageofSalesReport = 1
            End If


            ' Inverted: index 0 stores LessLimitOfRequest = 1, which is saved under code "89".
            If cmbLessLimitOfRequest.SelectedIndex = 0 Then

                LessLimitOfRequest = 1
            ElseIf cmbLessLimitOfRequest.SelectedIndex = 1 Then

                LessLimitOfRequest = 0
            End If

            ' Inverted: index 0 stores SalePriceType = 1, which is saved under code "120".
            If cmbSalePriceType.SelectedIndex = 0 Then

                SalePriceType = 1
            ElseIf cmbSalePriceType.SelectedIndex = 1 Then

                SalePriceType = 0
            End If

            ' Chooses a .NET numeric format string. Index 0 gives three decimals (1.5 formats as
            ' "1.500") and index 1 gives two ("1.50"). Any other index keeps the previous format.
            If cmdDeceimalPlaces.SelectedIndex = 0 Then

                FormatDecimals = "0.000"
            ElseIf cmdDeceimalPlaces.SelectedIndex = 1 Then

                FormatDecimals = "0.00"
            End If
            ' The two branches cover both Boolean states, so CashCountScreen always ends up equal
            ' to the check box.
            If cb_DisplayCashCountScreen.Checked = True Then
                CashCountScreen = True
            ElseIf cb_DisplayCashCountScreen.Checked = False Then
                CashCountScreen = False
            End If

            ' SelectedItem is Nothing when no printer is chosen, and an empty name is then stored.
            CashPrinterName = Convert.ToString(cmdCashPrinterName.SelectedItem)
            ' The passwords are taken as raw text with no trimming. They are saved in the text
            ' slot of SaveSetting below.
            DeleteHoldPassword = txtDeleteHoldProductPassword.Text
            openCashPassword = txtopenCashPassword.Text

            ' The discount is copied as the text box's text without numeric conversion. It is
            ' stored as typed under code "36".
            descountValue = txtDescountValue.Text

            ' In these calls the second argument carries the value, the third is the setting code
            ' as a string, and the fourth is a text value. DBNull.Value fills whichever of the two
            ' slots is unused.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, languageofSalesReport, "17", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, priceInSell, "32", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, FlavorShow, "35", DBNull.Value, CompID, LocalBranchNo)
            ' taxType is not assigned anywhere in this handler, so whatever value it already holds
            ' is written under code "34".
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, taxType, "34", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, systemType, "33", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, descountValue, "36", DBNull.Value, CompID, LocalBranchNo)
            ' The passwords reverse the usual slots: DBNull.Value goes in the value argument and
            ' the text goes in the fourth argument.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, DBNull.Value, "21", DeleteHoldPassword, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, DBNull.Value, "45", openCashPassword, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, openCashVisiblity, "84", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, openCashType, "83", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, LessLimitOfRequest, "89", DBNull.Value, CompID, LocalBranchNo)
            ' Code "90" is always saved as the constant 1, whatever the form shows.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, 1, "90", DBNull.Value, CompID, LocalBranchNo)

            ' These settings store SelectedIndex directly, so a combo with no selection is saved
            ' as -1.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmdMessageType.SelectedIndex, "91", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmdCheckVersion.SelectedIndex, "92", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmbShowDailyProfitAndCost.SelectedIndex, "95", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmbShowZalveRexReport.SelectedIndex, "96", DBNull.Value, CompID, LocalBranchNo)
            ' Check boxes pass their Boolean Checked value. How it is persisted depends on
            ' SaveSetting.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ShowPurchases.Checked, "102", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ShowPrice2ItemCard.Checked, "109", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ReplaceP1P2.Checked, "108", DBNull.Value, CompID, LocalBranchNo)
            ' CashPrinterName, converted above, is an empty string when no printer is selected.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CashPrinterName, "57", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ChangeItemQty.Checked, "113", DBNull.Value, CompID, LocalBranchNo)

            ' The COM port is saved as the combo's text, so a typed value is kept even if it is
            ' not in the list.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cboCom.Text, "117", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, SalePriceType, "120", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ShowScaleItems.Checked, "129", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CB_ShowSearchFromBarcode.Checked, "133", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, chkOfferPrice.Checked, "134", DBNull.Value, CompID, LocalBranchNo)
            ' NumericUpDown.Value is a Decimal, so codes "135" and "141" receive Decimal values.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, nudNoOfItemsPerLine.Value, "135", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, nudShownGroupInSalesInvoice.Value, "141", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_CheckSysDate.Checked, "144", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ActiveEnter.Checked, "197", DBNull.Value, CompID, LocalBranchNo)
            ' The start and end times are saved as the masked boxes' text. No parsing happens
            ' here.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, mtbStartTime.Text, "147", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, mtbEndTime.Text, "148", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ShowQtyBtn.Checked, "149", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cbToTimeDate.SelectedIndex, "151", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_AciveBarcode.Checked, "152", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_CloseTableorOrder.Checked, "159", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_SaveSalePrice.Checked, "165", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_PrintCloseCash.Checked, "194", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_PrintFirstCloseCashReport.Checked, "228", DBNull.Value, CompID, LocalBranchNo)
            ' The selected item object itself is passed, or Nothing when no item is selected.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, Btabel.SelectedItem, "192", DBNull.Value, CompID, LocalBranchNo)
            ' CheckState is saved instead of Checked, so an indeterminate state stays distinct
            ' from checked and unchecked.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CB_Rent.CheckState, "191", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmbSysIsAutoRepair.SelectedIndex, "196", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CB_PrintReceiptVoucher.Checked, "205", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CB_CopyRight.Checked, "207", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CB_ShowTotalInPrintInv.Checked, "210", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CB_ShowAcc.Checked, "218", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CB_ShowBackup.Checked, "219", DBNull.Value, CompID, LocalBranchNo)
            ' Saves the format string chosen from cmdDeceimalPlaces above.
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, FormatDecimals, "229", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CashCountScreen, "236", DBNull.Value, CompID, LocalBranchNo)
            ' Leading and trailing spaces are trimmed before the value is saved under code "237".
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, TxtSecurity.Text.Trim, "237", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_MinimizeImage.Checked, "257", DBNull.Value, CompID, LocalBranchNo)
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_TranferImages.Checked, "261", DBNull.Value, CompID, LocalBranchNo)

            ' Only these two check boxes are also copied into memory here. The other check box
            ' settings are only written through SaveSetting.
            ShowAcc = CB_ShowAcc.Checked
            ShowBackup = CB_ShowBackup.Checked
            ' Success is reported after all SaveSetting calls have run in order.
            If InterfaceLanguage = InterfaceArabic Then
                Dim frmMsg As frm_Msg = New frm_Msg("تمت عمليه التعديل بنجاح", False, 0)
                Call frmMsg.ShowDialog()
            Else
                Dim frmMsg As frm_Msg = New frm_Msg("Updated Successfully", False, 0)
                Call frmMsg.ShowDialog()
            End If
        End If

        ' This call sits outside the If, so it also runs after the "choose a point" warning. Its
        ' arguments are the module-level setting variables plus the live state of
        ' cb_PrintFirstCloseCashReport, and these include values just set above, such as
        ' DeleteHoldPassword, openCashType, SalePriceType and FormatDecimals.
        User.FillSettingsOfProgram(DeleteHoldPassword, LetterInTheHold, PricesOfItemPreTax, TypeOfSystemIsRestaurant, ValueOfTaxInGeneral, DeliveryValue, MaxPerOfDiscountInGeneral, sOpenCashPassword, DisplayCustomerScreen, DisplayCustomerScreenPositionX, DisplayCustomerScreenPositionY, CashPriterName, openCashType, AllowOpenCash, EnableCustomerDisplayCOM1, DisplayMessagesMethod, EffectivenessCheckVersion, bckShowMsg, bckPass, bckPath, GSShowPurch, DiscountOnCombo, PassDiscountOnCombo, ChangeSalePrice, PassChangeSalePrice, ComboDiscountRate, ReplaceP1P2, ShowPrice2ItemCard, HideCurrQtyAndDiff, PrintHoldBuissnes, ChangeItemQty, ValidDate, CalDelValWithSalesReport, CalDelCostWithSalesReport, ComName, SalePriceType, DeliveryTaxPer, FlavoreTaxPer, DeliveryCostTaxPer, ShowOrderSecreen, OrderXPosition, OrderYPosition, DirectPrintToA4, A4PrinterName, ShowScaleItems, ReturnNoDays, ReturnFromInvoice, NoOfInvoiceCopys, ShowSearchFromBarcode, ActiveOfferPrice, NoOfItemsPerLine, ActiveSalesPoints, CurancyPointCount, PointValue, ShownGroupInSalesInvoice, ActivePointFromItems, ActivePointFromTolals, CheckSysDate, StartTime, EndTime, ShowQtyBtns, AutoBackup, ToTimeDate, ActiveBarcode, PrintHoldBuissnes, PrintInClose, PerformaPrintingType, SplitCustomerOrder, CloseInvoiceTableOrOrder, ActivePrinters, ActiveScreens, SaveSalePrice, TakeAwayBtn, DeliveryBtn, PrintTowCopys, TagPrinterName, ReturnInvoiceByCasheir, PrintInvoiceValue, PrintShortReportInCloseCash, PrintShilfTagType, ActiveEnter, bckAccPath, OrderInformationResolution, PointTransferingServer, AskNoOfVistors, cb_PrintFirstCloseCashReport.Checked, FormatDecimals)
    End Sub

End Class
