Imports POSBuissnes
Partial Public Class frm_ProgramSettings
    ''' <summary>
    ''' Saves the sale screen's colours and sizes of the colours tab. Setting ID n is read back as
    ''' arrSetting(n - 1), so each ID below is one past the index that fillDataSettings reads.
    ''' </summary>
    Private Sub btn_SaveSellScreen_Click(sender As Object, e As EventArgs) Handles btn_SaveSellScreen.Click
        If cmdPoints.SelectedIndex = -1 Then Exit Sub
        Dim point As String = cmdPoints.SelectedValue.ToString
        Dim colors As New Dictionary(Of String, TextBox) From {
            {"58", txtBackGruandColor1}, {"59", txtItemColor1}, {"60", txtItemColor2}, {"61", txtSelectionItemColor1},
            {"62", txtSelectionItemColor2}, {"63", txtChangeColor}, {"64", txtBGColor3}, {"65", txtbackGroundColor2},
            {"66", txtItemPriceColor2}, {"67", txtItemSelectionTextColor2}, {"68", txtbackGroundColor3}, {"69", txtForeColor3},
            {"70", txtbackColor4}, {"71", txtforColor4}, {"72", txtbackColor5}, {"73", txtForeColor5}, {"74", txtBackColor6},
            {"75", txtForeColor6}, {"76", txtbackColor7}, {"77", txtForeColor7}, {"78", txtbackgroundtext1},
            {"79", txtbackgroundtext2}, {"80", txtSelectionColorText1}, {"81", txtselectionColorText2},
            {"82", txtBGCSelectedItems}, {"94", txtItemDescColor2}}
        For Each pair In colors
            programsettings.SaveSetting(point, pair.Value.Text, pair.Key, DBNull.Value, CompID, LocalBranchNo)
        Next
        programsettings.SaveSetting(point, Num_LineSize.Value, "220", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, NumaricCustomerFontSize.Value, "240", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, HScrollBar1.Value, "258", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, HScrollBar2.Value, "259", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, HScrollBar3.Value, "260", DBNull.Value, CompID, LocalBranchNo)
        Call New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0).ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves the backup settings. The backup password is the Password of setting 100, whose
    ''' status is kept as it was read.
    ''' </summary>
    Private Sub btn_BackupSettingsSave_Click(sender As Object, e As EventArgs) Handles btn_BackupSettingsSave.Click
        If cmdPoints.SelectedIndex = -1 Then Exit Sub
        Dim point As String = cmdPoints.SelectedValue.ToString
        programsettings.SaveSetting(point, CB_MessageOnExit.Checked, "99", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, arrSetting(99), "100", txtBackupPassword.Text, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, txtBackupPath.Text, "101", DBNull.Value, CompID, LocalBranchNo)
        bckPath = txtBackupPath.Text
        programsettings.SaveSetting(point, CB_AutoBackup.Checked, "150", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, txtBackupPathAcc.Text, "221", DBNull.Value, CompID, LocalBranchNo)
        Call New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0).ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves the sale screen's discount-on-combo and change-price switches with their passwords
    ''' (the Passwords of settings 104 and 106, whose status is kept) and the discount rate.
    ''' </summary>
    Private Sub btn_SaveSalesScreenSettings_Click(sender As Object, e As EventArgs) Handles btn_SaveSalesScreenSettings.Click
        If cmdPoints.SelectedIndex = -1 Then Exit Sub
        Dim point As String = cmdPoints.SelectedValue.ToString
        programsettings.SaveSetting(point, CB_DiscountOnCombo.Checked, "103", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, arrSetting(103), "104", txtDiscountComboPass.Text, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, CB_ChangeSalePrice.Checked, "105", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, arrSetting(105), "106", txtChangeSalePricePass.Text, CompID, LocalBranchNo)
        programsettings.SaveSetting(point, txtDiscountPer.Text, "107", DBNull.Value, CompID, LocalBranchNo)
        Call New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0).ShowDialog()
    End Sub

    Private Sub btn_SaveAccInteg_Click(sender As Object, e As EventArgs) Handles btn_SaveAccInteg.Click
        programsettings.SaveAccountSetting(txtBoxAccount.Text, txtSalesAccount.Text, txtReturnSalesAccount.Text, txtTaxAccount.Text, txtPurchasesAccount.Text, txtReturnPurchasesAccount.Text)
        Call New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0).ShowDialog()
    End Sub

    Private Sub btn_UndoAccInteg_Click(sender As Object, e As EventArgs) Handles btn_UndoAccInteg.Click
        FillAccountIntegration()
    End Sub

    ''' <summary>Each undo button reads the stored settings back into the form.</summary>
    Private Sub btn_Undo_Click(sender As Object, e As EventArgs) Handles btn_UndoBackupSettings.Click, btn_UndoSalesScreenSettings.Click, btn_InventoryUndo.Click, btn_OrderCancel.Click, btn_UndoPoint.Click
        fillDataSettings()
    End Sub

    ''' <summary>
    ''' Saves one tab's settings as ID, value pairs (ID n is read back as arrSetting(n - 1)); the
    ''' activity combos store 1 for their first entry, as fillDataSettings reads them.
    ''' </summary>
    Private Sub SaveTabSettings(ByVal values As Dictionary(Of String, Object))
        If cmdPoints.SelectedIndex = -1 Then Exit Sub
        For Each pair In values
            programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, pair.Value, pair.Key, DBNull.Value, CompID, LocalBranchNo)
        Next
        Call New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0).ShowDialog()
    End Sub

    Private Sub btn_SaveDelivery_Click(sender As Object, e As EventArgs) Handles btn_SaveDelivery.Click
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {"27", txtNumberOfCopies.Text}, {"28", If(cmdActivityDP.SelectedIndex = 0, 1, 0)}, {"29", cmdReportLanguageDP.SelectedIndex},
            {"30", cmdPrinterNameDP.SelectedItem}, {"31", txtDeliveryValue.Text}, {"37", txtDeliveryCost.Text},
            {"115", cb_CalculateDeliveryValueinSalesReport.Checked}, {"116", cb_CalculateDeliveryCostInSalesReport.Checked},
            {"121", cmbDelvTaxPer.Text}, {"123", cmbDelvCostTaxPer.Text}})
    End Sub

    Private Sub btn_Savekitchen_Click(sender As Object, e As EventArgs) Handles btn_Savekitchen.Click
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {"7", If(cmdActivityIP.SelectedIndex = 0, 1, 0)}, {"8", cmdPrinterNameIP.SelectedItem}, {"9", cmdReportLanguageIP.SelectedIndex},
            {"44", cmdKitchenPrinterType.SelectedIndex}})
    End Sub

    Private Sub btn_Savewait_Click(sender As Object, e As EventArgs) Handles btn_Savewait.Click
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {"10", If(cmdActivityHP.SelectedIndex = 0, 1, 0)}, {"11", cmdPrinterNameHP.SelectedItem}, {"12", cmdReportLanguageHP.SelectedIndex},
            {"26", txtLetterOnHold.Text}, {"87", If(cmdPrintInternalReportOfHoldTable.SelectedIndex = 0, 1, 0)},
            {"88", cmbOrderNumberingMethod.SelectedIndex}, {"156", cmbPrintInClose.SelectedIndex}, {"198", NudNoOfCopyForPinding.Value},
            {"201", CB_AutoPending.Checked}, {"227", txt_NoVistors.Text}})
    End Sub

    Private Sub btn_SavePoint_Click(sender As Object, e As EventArgs) Handles btn_SavePoint.Click
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {"138", CB_ActiveSalesPoints.Checked}, {"139", txtCurancyPointCount.Text}, {"140", txtPointValue.Text},
            {"142", RB_FromItems.Checked}, {"143", RB_FromTotal.Checked}, {"208", txt_AllChangeCount.Text},
            {"222", RB_ByQty.Checked}, {"262", CB_AutoPointCust.Checked}})
    End Sub

    ''' <summary>
    ''' The point tab, as Load reads it back: this computer's kind in Tos.txt ("cash", "server" or
    ''' "tablet"), the waiters' switch in water.txt, whether this computer's point (pos.txt) is a
    ''' call centre, and rental (setting 191, saved as the general tab saves it).
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Dim folder As String = IO.Directory.GetCurrentDirectory
        Dim kind As String = If(RB_CashPoint.Checked, "cash", If(RB_ServePoint.Checked, "server", If(RB_TabletPoint.Checked, "tablet", "")))
        If kind <> "" Then My.Computer.FileSystem.WriteAllText(folder & "\Tos.txt", kind, False)
        My.Computer.FileSystem.WriteAllText(folder & "\water.txt", If(CB_Watter2.Checked Or lbl_Watter.Checked, water2, water1), False)
        PointOfSales.UpdatePoints_SearchItems(IO.File.ReadAllLines(folder & "\pos.txt")(0), If(CB_CallCenter.Checked, "1", "0"), CompID, LocalBranchNo, 1)
        SaveTabSettings(New Dictionary(Of String, Object) From {{"191", CB_Rent.CheckState}})
    End Sub

    ''' <summary>The currency tab: the point's currency, setting 195, which Load selects.</summary>
    Private Sub btn_Save5_Click(sender As Object, e As EventArgs) Handles btn_Save5.Click
        SaveTabSettings(New Dictionary(Of String, Object) From {{"195", cboCurrency.SelectedValue}})
    End Sub

    ''' <summary>
    ''' The maintenance tab: the report, language and printer of the maintenance label (settings
    ''' 211, 213 and 215) and of the customer's maintenance slip (212, 214 and 216).
    ''' </summary>
    Private Sub Btn_MSave_Click(sender As Object, e As EventArgs) Handles Btn_MSave.Click
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {"211", Cmb_MReports.SelectedIndex}, {"212", Cmb_MCustReports.SelectedIndex}, {"213", Cmb_MLanguage.SelectedIndex},
            {"214", Cmb_MCustLanguage.SelectedIndex}, {"215", Cmb_MLabelPrinter.SelectedItem}, {"216", Cmb_MCustPrinter.SelectedItem}})
    End Sub

    Private Sub btn_InventorySave_Click(sender As Object, e As EventArgs) Handles btn_InventorySave.Click
        SaveTabSettings(New Dictionary(Of String, Object) From {{"111", CB_HideCurrQtyAndDiff.Checked}})
    End Sub

    Private Sub btn_SaveDisplayScreen_Click(sender As Object, e As EventArgs) Handles btn_SaveDisplayScreen.Click
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {"54", If(cmdDesplayScreenActivity.SelectedIndex = 0, 1, 0)}, {"55", txtXPosition.Text}, {"56", txtYPosition.Text},
            {"85", If(cmbDisplayScreenCom.SelectedIndex = 0, 1, 0)}, {"86", txtDisplayComSize.Text}, {"93", cmbPriceOfSaleUnit.SelectedIndex},
            {"97", cmbShowItemOfGroup.SelectedIndex}, {"124", cmbShowOrderSecreen.SelectedIndex}, {"125", txtOrderXPosition.Text},
            {"126", txtOrderYPosition.Text}, {"206", Cmb_DisplayCom.Text}, {"224", Cmb_OrderInformationResolution.SelectedIndex},
            {"234", Cmb_BalanceCom.Text}})
    End Sub

    ''' <summary>
    ''' The receipt printer of the chosen price type: type 0 keeps activity, printer and language
    ''' in IDs 1 to 3, type 1 in IDs 4 to 6.
    ''' </summary>
    Private Sub btn_OrderSave_Click(sender As Object, e As EventArgs) Handles btn_OrderSave.Click
        Dim first As Integer = If(cmdTypeOfPriceRP.SelectedIndex = 1, 4, 1)
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {CStr(first), If(cmdActivityRP.SelectedIndex = 0, 1, 0)}, {CStr(first + 1), cmdPrinterNameRP.SelectedItem},
            {CStr(first + 2), cmdReportLanguageRP.SelectedIndex}, {"25", If(cmdPrintOnOrder.SelectedIndex = 0, 1, 0)},
            {"158", cb_SplitCustomerOrder.Checked}, {"200", Num_MaxOrderNumber.Value}, {"204", cmdTypeOfPriceRP.SelectedIndex}})
    End Sub

    ''' <summary>
    ''' The kitchen printer of the chosen price type: type 0 keeps activity, printer and language in
    ''' IDs 13 to 15, type 1 keeps activity, language and printer in IDs 22 to 24.
    ''' </summary>
    Private Sub btn_SaveInvoice_Click(sender As Object, e As EventArgs) Handles btn_SaveInvoice.Click
        Dim withTax As Boolean = cmdTypeOfPriceIP.SelectedIndex <> 1
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {If(withTax, "13", "22"), If(cmdActivityKP.SelectedIndex = 0, 1, 0)}, {If(withTax, "14", "24"), cmdPrinterNameKP.SelectedItem},
            {If(withTax, "15", "23"), cmdReportLanguageKP.SelectedIndex}, {"46", If(cmbTypeOfInvoiceLastPrint.SelectedIndex = 0, 1, 0)},
            {"47", cmbLanguafeOfInvoiceLastPrint.SelectedIndex}, {"98", cmdShoTaxButton.SelectedIndex}, {"114", nudValidDate.Value},
            {"122", cmbFlavoreTaxPer.Text}, {"127", cmbA4Print.SelectedIndex}, {"128", cmbA4PrinterName.Text},
            {"130", nudReturnPairod.Value}, {"131", cb_ReturnFromInvoice.Checked}, {"132", nudNoOfCopy.Value},
            {"157", cmbPerformaInvoiceType.SelectedIndex}, {"166", txtTakeAwayBtn.Text}, {"167", txtDeliveryBtn.Text},
            {"168", nudNoOfCopy2.Value}, {"170", cb_ReturnInvoiceByCasheir.Checked}, {"193", txtPrintInvoiceValue.Text},
            {"199", CB_ViewSaleForAllPoints.Checked}, {"202", nudCountDaysPrint.Value}, {"203", cb_PrintReturn.Checked},
            {"230", cmbPrinterCheckName.Text}})
    End Sub

    ''' <summary>Shows the receipt printer stored for the chosen price type (as fillDataSettings does).</summary>
    Private Sub cmdTypeOfPriceRP_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdTypeOfPriceRP.SelectionChangeCommitted, cmdTypeOfPriceRP.SelectedIndexChanged
        Dim first As Integer = If(cmdTypeOfPriceRP.SelectedIndex = 1, 3, 0)
        cmdActivityRP.SelectedIndex = If(Val(arrSetting(first)) = 1, 0, 1)
        cmdPrinterNameRP.SelectedItem = arrSetting(first + 1).ToString
        cmdReportLanguageRP.SelectedIndex = If(Val(arrSetting(first + 2)) = 1, 1, 0)
    End Sub

    ''' <summary>Shows the kitchen printer stored for the chosen price type (as fillDataSettings does).</summary>
    Private Sub cmdTypeOfPriceIP_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdTypeOfPriceIP.SelectionChangeCommitted
        Dim withTax As Boolean = cmdTypeOfPriceIP.SelectedIndex <> 1
        cmdActivityKP.SelectedIndex = If(Val(arrSetting(If(withTax, 12, 21))) = 1, 0, 1)
        cmdReportLanguageKP.SelectedIndex = If(Val(arrSetting(If(withTax, 14, 22))) = 1, 1, 0)
        cmdPrinterNameKP.SelectedItem = arrSetting(If(withTax, 13, 23)).ToString
    End Sub

    ''' <summary>
    ''' The label's print flags are stored as "T" or "F" (the first entry of each combo is "T"); the
    ''' label printer type takes IDs 50 (type 0) and 51 (type 1), its name ID 53 or 52.
    ''' </summary>
    Private Sub btn_SaveBarcode_Click(sender As Object, e As EventArgs) Handles btn_SaveBarcode.Click
        Dim flag = Function(cmb As ComboBox) If(cmb.SelectedIndex = 0, "T", "F")
        SaveTabSettings(New Dictionary(Of String, Object) From {
            {"38", flag(cmdCompanyName)}, {"39", flag(cmdBarcode)}, {"40", flag(cmdCode)}, {"41", flag(cmdPhoneNo)},
            {"42", flag(cmdNote)}, {"43", flag(cmdSaveOnPrint)}, {"48", flag(cmdPrice)}, {"49", flag(cmdPName)},
            {"50", If(cmdPrinterType.SelectedIndex = 0, "T", "F")}, {"51", If(cmdPrinterType.SelectedIndex = 1, "T", "F")},
            {If(cmdPrinterType.SelectedIndex = 0, "53", "52"), cmdPrinterName.SelectedItem},
            {"110", cmbPrintShilfTagType.SelectedIndex}, {"169", cmdTagPrinterName.SelectedItem}})
    End Sub

    ''' <summary>Shows the label printer stored for the chosen printer type (as fillDataSettings does).</summary>
    Private Sub cmdPrinterType_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdPrinterType.SelectionChangeCommitted
        cmdPrinterName.SelectedItem = arrSetting(If(cmdPrinterType.SelectedIndex = 0, 52, 51)).ToString
    End Sub

    ''' <summary>The settings are kept per point, so choosing another point reads its settings.</summary>
    Private Sub cmdPoints_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdPoints.SelectionChangeCommitted
        fillDataSettings()
    End Sub
End Class
