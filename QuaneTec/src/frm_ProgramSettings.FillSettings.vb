' Loads one sales point's program settings into the settings form. A single call fetches the
' values as an indexed array into the form-level arrSetting, and each control is then set from a
' fixed position in that array. Most positions hold 0/1 flags or "T"/"F" strings that are turned
' into a combo index, while some hold a combo index, a printer name or text directly. Colour
' positions hold 32-bit ARGB integers, each shown both as a swatch and as its number. A few
' passwords come from separate lookups keyed only by the selected point, and some later steps read
' controls that earlier steps have just set.
Imports System.Data.SqlClient
Imports System.Runtime.Remoting.Contexts
Imports System.Web.Security.AntiXss
Imports Microsoft.Office.Interop.Excel
Imports MODAT

Partial Public Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a selection in cmdPoints before it runs. The current selections of cmdTypeOfPriceRP
    ''' and cmdTypeOfPriceIP decide which group of array positions fills the shared RP and KP
    ''' controls.
    ''' </summary>
    Private Sub fillDataSettings()
        ' Any exception ends loading at that step. Controls already set keep their new values, and
        ' the rest keep whatever they showed before. The Catch shows the error message so the
        ' user knows loading did not finish.
        Try
            ' The selected point's value, CompID and LocalBranchNo pick the settings row, which is
            ' stored in the form-level arrSetting. If cmdPoints has no selected value, the
            ' ToString call throws and control jumps straight to the Catch.
            arrSetting = POSBuissnes.programsettings.GetAllSettings(cmdPoints.SelectedValue.ToString, CompID, LocalBranchNo)

            ' Index 0 reads positions 0 to 2 and index 1 reads positions 3 to 5 into the same
            ' three controls. This test reads whatever the combo showed when the method was
            ' entered, because position 203 is only applied to it further down.
            If cmdTypeOfPriceRP.SelectedIndex = 0 Then
                ' Activity flags are inverted into the list. Stored 0 selects index 1, stored 1
                ' selects index 0, and any other value leaves the current selection as it is.
                If arrSetting(0) = 0 Then
                    cmdActivityRP.SelectedIndex = 1
                ElseIf arrSetting(0) = 1 Then
                    cmdActivityRP.SelectedIndex = 0
                End If

                ' Language flags map straight through, so 0 selects index 0 and 1 selects index 1.
                ' Any other value keeps the previous selection.
                If arrSetting(2) = 0 Then
                    cmdReportLanguageRP.SelectedIndex = 0
                ElseIf arrSetting(2) = 1 Then
                    cmdReportLanguageRP.SelectedIndex = 1
                End If

                ' The stored printer name is selected by matching it against the items already in
                ' the printer list.
                cmdPrinterNameRP.SelectedItem = arrSetting(1).ToString
            ElseIf cmdTypeOfPriceRP.SelectedIndex = 1 Then

                If arrSetting(3) = 0 Then
                    cmdActivityRP.SelectedIndex = 1
                ElseIf arrSetting(3) = 1 Then
                    cmdActivityRP.SelectedIndex = 0
                End If

                If arrSetting(5) = 0 Then
                    cmdReportLanguageRP.SelectedIndex = 0
                ElseIf arrSetting(5) = 1 Then
                    cmdReportLanguageRP.SelectedIndex = 1
                End If

                cmdPrinterNameRP.SelectedItem = arrSetting(4).ToString
            End If


            ' Uses the same inverted pattern. For example, position 24 = 0 selects index 1.
            If arrSetting(24) = 0 Then
                cmdPrintOnOrder.SelectedIndex = 1
            ElseIf arrSetting(24) = 1 Then
                cmdPrintOnOrder.SelectedIndex = 0
            End If

            ' Works like the RP block above. Index 0 reads positions 12 to 14, while index 1 reads
            ' positions 21 to 23, with the activity, language and printer roles in a different
            ' order within each group.
            If cmdTypeOfPriceIP.SelectedIndex = 0 Then
                If arrSetting(12) = 0 Then
                    cmdActivityKP.SelectedIndex = 1
                ElseIf arrSetting(12) = 1 Then
                    cmdActivityKP.SelectedIndex = 0
                End If

                If arrSetting(14) = 0 Then
                    cmdReportLanguageKP.SelectedIndex = 0
                ElseIf arrSetting(14) = 1 Then
                    cmdReportLanguageKP.SelectedIndex = 1
                End If
                cmdPrinterNameKP.SelectedItem = arrSetting(13).ToString()
            ElseIf cmdTypeOfPriceIP.SelectedIndex = 1 Then
                If arrSetting(21) = 0 Then
                    cmdActivityKP.SelectedIndex = 1
                ElseIf arrSetting(21) = 1 Then
                    cmdActivityKP.SelectedIndex = 0
                End If

                If arrSetting(22) = 0 Then
                    cmdReportLanguageKP.SelectedIndex = 0
                ElseIf arrSetting(22) = 1 Then
                    cmdReportLanguageKP.SelectedIndex = 1
                End If
                cmdPrinterNameKP.SelectedItem = arrSetting(23).ToString
            End If


            ' Positions 45 and 46 follow the same pattern: the first flag is inverted and the
            ' second maps straight through.
            If arrSetting(45) = 0 Then
                cmbTypeOfInvoiceLastPrint.SelectedIndex = 1
            ElseIf arrSetting(45) = 1 Then
                cmbTypeOfInvoiceLastPrint.SelectedIndex = 0
            End If
            If arrSetting(46) = 0 Then
                cmbLanguafeOfInvoiceLastPrint.SelectedIndex = 0
            ElseIf arrSetting(46) = 1 Then
                cmbLanguafeOfInvoiceLastPrint.SelectedIndex = 1
            End If

            If arrSetting(27) = 0 Then
                cmdActivityDP.SelectedIndex = 1
            ElseIf arrSetting(27) = 1 Then
                cmdActivityDP.SelectedIndex = 0
            End If

            If arrSetting(28) = 0 Then
                cmdReportLanguageDP.SelectedIndex = 0
            ElseIf arrSetting(28) = 1 Then
                cmdReportLanguageDP.SelectedIndex = 1
            End If
            ' Delivery printer, value, cost and copy count are copied as text without any check.
            ' An invalid number here only shows up when the form later reads it back.
            cmdPrinterNameDP.SelectedItem = arrSetting(29).ToString()
            txtDeliveryValue.Text = arrSetting(30).ToString()
            txtDeliveryCost.Text = arrSetting(36).ToString()
            txtNumberOfCopies.Text = arrSetting(26).ToString()
            If arrSetting(6) = 0 Then
                cmdActivityIP.SelectedIndex = 1
            ElseIf arrSetting(6) = 1 Then
                cmdActivityIP.SelectedIndex = 0
            End If

            If arrSetting(8) = 0 Then
                cmdReportLanguageIP.SelectedIndex = 0
            ElseIf arrSetting(8) = 1 Then
                cmdReportLanguageIP.SelectedIndex = 1
            End If
            cmdPrinterNameIP.SelectedItem = arrSetting(7).ToString()

            ' The kitchen printer type is not inverted: 0 selects index 0.
            If arrSetting(43) = 0 Then
                cmdKitchenPrinterType.SelectedIndex = 0
            ElseIf arrSetting(43) = 1 Then
                cmdKitchenPrinterType.SelectedIndex = 1
            End If

            If arrSetting(9) = 0 Then
                cmdActivityHP.SelectedIndex = 1
            ElseIf arrSetting(9) = 1 Then
                cmdActivityHP.SelectedIndex = 0
            End If

            If arrSetting(11) = 0 Then
                cmdReportLanguageHP.SelectedIndex = 0
            ElseIf arrSetting(11) = 1 Then
                cmdReportLanguageHP.SelectedIndex = 1
            End If

            ' Sales report language is a direct 0/1 mapping, unlike the activity flags around it.
            If arrSetting(16) = 0 Then
                cmdLanguageOfSalesReport.SelectedIndex = 0
            ElseIf arrSetting(16) = 1 Then
                cmdLanguageOfSalesReport.SelectedIndex = 1
            End If
            cmdPrinterNameHP.SelectedItem = arrSetting(10).ToString()
            txtLetterOnHold.Text = arrSetting(25).ToString()

            ' Positions 31 and 32 map straight through. Position 34, between them, is inverted.
            If arrSetting(31) = 0 Then
                cmdProductPrice.SelectedIndex = 0
            ElseIf arrSetting(31) = 1 Then
                cmdProductPrice.SelectedIndex = 1
            End If

            If arrSetting(34) = 0 Then
                cmdFlavorScreen.SelectedIndex = 1
            ElseIf arrSetting(34) = 1 Then
                cmdFlavorScreen.SelectedIndex = 0
            End If

            If arrSetting(32) = 0 Then
                cmdSystemType.SelectedIndex = 0
            ElseIf arrSetting(32) = 1 Then
                cmdSystemType.SelectedIndex = 1
            End If

            ' Positions 82 to 84 are all inverted flags. For example, position 83 = 1 selects
            ' index 0.
            If arrSetting(82) = 0 Then
                cmbOpenCashType.SelectedIndex = 1
            ElseIf arrSetting(82) = 1 Then
                cmbOpenCashType.SelectedIndex = 0
            End If

            If arrSetting(83) = 0 Then
                cmbOpenCashVisiblity.SelectedIndex = 1
            ElseIf arrSetting(83) = 1 Then
                cmbOpenCashVisiblity.SelectedIndex = 0
            End If

            If arrSetting(84) = 0 Then
                cmbDisplayScreenCom.SelectedIndex = 1
            ElseIf arrSetting(84) = 1 Then
                cmbDisplayScreenCom.SelectedIndex = 0
            End If


            ' This password and the open-cash one come from their own lookups keyed only by the
            ' point's value, not by company or branch.
            txtDeleteHoldProductPassword.Text = POSBuissnes.programsettings.GetHoldPassword(cmdPoints.SelectedValue.ToString)
            txtopenCashPassword.Text = POSBuissnes.programsettings.GetOpenCash(cmdPoints.SelectedValue.ToString)
            txtDescountValue.Text = arrSetting(35).ToString()

            ' These positions hold "T"/"F" strings rather than numbers. "T" selects index 0, "F"
            ' selects index 1, and anything else leaves the combo unchanged.
            If arrSetting(37) = "T" Then
                cmdCompanyName.SelectedIndex = 0
            ElseIf arrSetting(37) = "F" Then
                cmdCompanyName.SelectedIndex = 1
            End If

            If arrSetting(38) = "T" Then
                cmdBarcode.SelectedIndex = 0
            ElseIf arrSetting(38) = "F" Then
                cmdBarcode.SelectedIndex = 1
            End If

            If arrSetting(39) = "T" Then
                cmdCode.SelectedIndex = 0
            ElseIf arrSetting(39) = "F" Then
                cmdCode.SelectedIndex = 1
            End If

            If arrSetting(40) = "T" Then
                cmdPhoneNo.SelectedIndex = 0
            ElseIf arrSetting(40) = "F" Then
                cmdPhoneNo.SelectedIndex = 1
            End If

            If arrSetting(41) = "T" Then
                cmdNote.SelectedIndex = 0
            ElseIf arrSetting(41) = "F" Then
                cmdNote.SelectedIndex = 1
            End If

            If arrSetting(47) = "T" Then
                cmdPrice.SelectedIndex = 0
            ElseIf arrSetting(47) = "F" Then
                cmdPrice.SelectedIndex = 1
            End If

            If arrSetting(48) = "T" Then
                cmdPName.SelectedIndex = 0
            ElseIf arrSetting(48) = "F" Then
                cmdPName.SelectedIndex = 1
            End If

            If arrSetting(42) = "T" Then
                cmdSaveOnPrint.SelectedIndex = 0
            ElseIf arrSetting(42) = "F" Then
                cmdSaveOnPrint.SelectedIndex = 1
            End If

            ' Position 49 is checked before position 50, so when both are "T", type index 0 wins
            ' with the printer name from position 52. If neither is "T", both the type and the
            ' printer stay as they were.
            If arrSetting(49) = "T" Then
                cmdPrinterType.SelectedIndex = 0
                cmdPrinterName.SelectedItem = arrSetting(52).ToString()
            ElseIf arrSetting(50) = "T" Then
                cmdPrinterType.SelectedIndex = 1
                cmdPrinterName.SelectedItem = arrSetting(51).ToString()
            End If

            ' Here 1 is tested first and selects index 0, and 0 selects index 1. The effect is the
            ' same inversion as the other activity flags.
            If arrSetting(53) = 1 Then
                cmdDesplayScreenActivity.SelectedIndex = 0
            ElseIf arrSetting(53) = 0 Then
                cmdDesplayScreenActivity.SelectedIndex = 1
            End If

            txtXPosition.Text = arrSetting(54).ToString()
            txtYPosition.Text = arrSetting(55).ToString()

            cmdCashPrinterName.SelectedItem = arrSetting(56).ToString()

            ' The stored value is converted to an integer and read as ARGB. For example,
            ' "-16777216" gives alpha 255 with zero red, green and blue, an opaque black swatch. A
            ' non-numeric string throws and ends loading at this control.
            txtBackGruandColor1.BackColor = Color.FromArgb(arrSetting(57).ToString())
            ' The raw number is kept in Text next to the swatch, so the value stays visible as
            ' stored.
            txtBackGruandColor1.Text = arrSetting(57).ToString

            txtItemColor1.BackColor = Color.FromArgb(arrSetting(58).ToString())
            txtItemColor1.Text = arrSetting(58).ToString

            txtItemColor2.BackColor = Color.FromArgb(arrSetting(59).ToString())
            txtItemColor2.Text = arrSetting(59).ToString

            txtSelectionItemColor1.BackColor = Color.FromArgb(arrSetting(60).ToString())
            txtSelectionItemColor1.Text = arrSetting(60).ToString

            txtSelectionItemColor2.BackColor = Color.FromArgb(arrSetting(61).ToString())
            txtSelectionItemColor2.Text = arrSetting(61).ToString

            txtChangeColor.BackColor = Color.FromArgb(arrSetting(62).ToString())
            txtChangeColor.Text = arrSetting(62).ToString

            txtbackGroundColor2.BackColor = Color.FromArgb(arrSetting(64).ToString())
            txtbackGroundColor2.Text = arrSetting(64).ToString

            txtItemPriceColor2.BackColor = Color.FromArgb(arrSetting(65).ToString())
            ' The description colour swatch is set here from position 93, but its Text is only
            ' filled further down.
            txtItemDescColor2.BackColor = Color.FromArgb(arrSetting(93).ToString())
            txtItemPriceColor2.Text = arrSetting(65).ToString

            txtItemSelectionTextColor2.BackColor = Color.FromArgb(arrSetting(66).ToString())
            txtItemSelectionTextColor2.Text = arrSetting(66).ToString

            txtbackGroundColor3.BackColor = Color.FromArgb(arrSetting(67).ToString())
            txtbackGroundColor3.Text = arrSetting(67).ToString

            txtForeColor3.BackColor = Color.FromArgb(arrSetting(68).ToString())
            txtForeColor3.Text = arrSetting(68).ToString

            txtbackColor4.BackColor = Color.FromArgb(arrSetting(69).ToString())
            txtbackColor4.Text = arrSetting(69).ToString

            txtforColor4.BackColor = Color.FromArgb(arrSetting(70).ToString())
            txtforColor4.Text = arrSetting(70).ToString

            txtbackColor5.BackColor = Color.FromArgb(arrSetting(71).ToString())
            txtbackColor5.Text = arrSetting(71).ToString

            txtForeColor5.BackColor = Color.FromArgb(arrSetting(72).ToString())
            txtForeColor5.Text = arrSetting(72).ToString

            txtBackColor6.BackColor = Color.FromArgb(arrSetting(73).ToString())
            txtBackColor6.Text = arrSetting(73).ToString

            txtForeColor6.BackColor = Color.FromArgb(arrSetting(74).ToString())
            txtForeColor6.Text = arrSetting(74).ToString

            txtbackColor7.BackColor = Color.FromArgb(arrSetting(75).ToString())
            txtbackColor7.Text = arrSetting(75).ToString

            txtForeColor7.BackColor = Color.FromArgb(arrSetting(76).ToString())
            txtForeColor7.Text = arrSetting(76).ToString

            txtbackgroundtext1.BackColor = Color.FromArgb(arrSetting(77).ToString())
            txtbackgroundtext1.Text = arrSetting(77).ToString

            txtbackgroundtext2.BackColor = Color.FromArgb(arrSetting(78).ToString())
            txtbackgroundtext2.Text = arrSetting(78).ToString

            txtSelectionColorText1.BackColor = Color.FromArgb(arrSetting(79).ToString())
            txtSelectionColorText1.Text = arrSetting(79).ToString

            txtselectionColorText2.BackColor = Color.FromArgb(arrSetting(80).ToString())
            txtselectionColorText2.Text = arrSetting(80).ToString

            txtBGColor3.BackColor = Color.FromArgb(arrSetting(63).ToString())
            txtBGColor3.Text = arrSetting(63).ToString

            txtBGCSelectedItems.BackColor = Color.FromArgb(arrSetting(81).ToString())
            txtBGCSelectedItems.Text = arrSetting(81).ToString

            txtDisplayComSize.Text = arrSetting(85).ToString

            ' These positions hold the list index itself, implicitly converted. A value outside
            ' the combo's item range throws.
            cmbPriceOfSaleUnit.SelectedIndex = arrSetting(92)
            cmbShowItemOfGroup.SelectedIndex = arrSetting(96)

            '___________________________________________________________print internal report of hold table___________________________________________________________
            If arrSetting(86).ToString = 1 Then
                cmdPrintInternalReportOfHoldTable.SelectedIndex = 0
            ElseIf arrSetting(86).ToString = 0 Then
                cmdPrintInternalReportOfHoldTable.SelectedIndex = 1
            End If
            '___________________________________________________________ commint order numbering method ___________________________________________________________
            If arrSetting(87) = 1 Then
                cmbOrderNumberingMethod.SelectedIndex = 1
            Else
                cmbOrderNumberingMethod.SelectedIndex = 0
            End If
            '___________________________________________________________ Less limite of request to purchse order ___________________________________________________________
            If arrSetting(88) = 1 Then
                cmbLessLimitOfRequest.SelectedIndex = 0
            Else
                cmbLessLimitOfRequest.SelectedIndex = 1
            End If
            '___________________________________________________________ Payment Size When Press Finish on ___________________________________________________________
            If arrSetting(89) = 1 Then
                cmbFRMPaymentSize.SelectedIndex = 1
            Else
                cmbFRMPaymentSize.SelectedIndex = 0
            End If

            ' Val turns the stored value into a number without throwing on text. For example, "2"
            ' gives index 2 and "abc" gives 0, but a number past the list's range still throws.
            cmdCheckVersion.SelectedIndex = Val(arrSetting(91))
            cmdMessageType.SelectedIndex = Val(arrSetting(90))

            txtItemDescColor2.Text = arrSetting(93)

            cmbShowDailyProfitAndCost.SelectedIndex = Val(arrSetting(94))
            cmbShowZalveRexReport.SelectedIndex = Val(arrSetting(95))
            cmdShoTaxButton.SelectedIndex = Val(arrSetting(97))

            ' Checked takes a late-bound Boolean conversion. Stored "True", "False" or numeric
            ' strings work, and any non-zero number means checked.
            CB_MessageOnExit.Checked = arrSetting(98)

            ' The backup password comes from its own lookup keyed by the point, like the other
            ' passwords.
            txtBackupPassword.Text = POSBuissnes.programsettings.GetPackupPassword(cmdPoints.SelectedValue.ToString)

            txtBackupPath.Text = arrSetting(100)
            txtBackupPathAcc.Text = arrSetting(220)

            cb_ShowPurchases.Checked = arrSetting(101)

            ' Positions 107 and 108 are assigned again below, so the later assignments decide the
            ' final state. Both use the same value.
            cb_ReplaceP1P2.Checked = arrSetting(107)
            cb_ShowPrice2ItemCard.Checked = arrSetting(108)

            CB_DiscountOnCombo.Checked = arrSetting(102)
            txtDiscountComboPass.Text = POSBuissnes.programsettings.GetDiscountOnComboPassword(cmdPoints.SelectedValue.ToString())
            CB_ChangeSalePrice.Checked = arrSetting(104)

            txtChangeSalePricePass.Text = POSBuissnes.programsettings.GetChangeSalePricePassword(cmdPoints.SelectedValue.ToString())

            txtDiscountPer.Text = arrSetting(106)

            cb_ReplaceP1P2.Checked = arrSetting(107)

            cb_ShowPrice2ItemCard.Checked = arrSetting(108)

            CB_HideCurrQtyAndDiff.Checked = arrSetting(110)

            cb_ChangeItemQty.Checked = arrSetting(112)

            ' CInt rounds to the nearest whole number, with halves going to even, so "2.5" becomes
            ' 2. The NumericUpDown throws if the result falls outside its Minimum and Maximum.
            nudValidDate.Value = CInt(arrSetting(113))

            cb_CalculateDeliveryValueinSalesReport.Checked = arrSetting(114)
            cb_CalculateDeliveryCostInSalesReport.Checked = arrSetting(115)

            ' Setting Text instead of SelectedItem lets a port name appear even when it is not one
            ' of the listed items.
            cboCom.Text = arrSetting(116)

            If arrSetting(119) = 1 Then
                cmbSalePriceType.SelectedIndex = 0
            Else
                cmbSalePriceType.SelectedIndex = 1
            End If

            cmbDelvTaxPer.Text = arrSetting(120)
            cmbFlavoreTaxPer.Text = arrSetting(121)
            cmbDelvCostTaxPer.Text = arrSetting(122)

            ' Screen, position and A4 fields take the stored values directly, with the index used
            ' as is.
            cmbShowOrderSecreen.SelectedIndex = arrSetting(123)

            txtOrderXPosition.Text = arrSetting(124)
            txtOrderYPosition.Text = arrSetting(125)

            cmbA4Print.SelectedIndex = arrSetting(126)

            cmbA4PrinterName.Text = arrSetting(127)
            ' Visibility depends on cmbA4Print, so this must come after position 126 has been
            ' applied to it. The checkbox shows only when the A4 index is 1.
            cb_Customized.Checked = arrSetting(263)
            If cmbA4Print.SelectedIndex = 1 Then
                cb_Customized.Visible = True
            Else
                cb_Customized.Visible = False
            End If
            cb_ShowScaleItems.Checked = arrSetting(128)

            nudReturnPairod.Value = CInt(arrSetting(129))

            cb_ReturnFromInvoice.Checked = arrSetting(130)

            nudNoOfCopy.Value = CInt(arrSetting(131))

            NudNoOfCopyForPinding.Value = CInt(arrSetting(197))

            CB_AutoPending.Checked = arrSetting(200)

            CB_ViewSaleForAllPoints.Checked = arrSetting(198)

            CB_ShowSearchFromBarcode.Checked = arrSetting(132)

            chkOfferPrice.Checked = arrSetting(133)

            nudNoOfItemsPerLine.Value = CInt(arrSetting(134))

            CB_ActiveSalesPoints.Checked = arrSetting(137)

            txtCurancyPointCount.Text = arrSetting(138)

            txtPointValue.Text = arrSetting(139)

            nudShownGroupInSalesInvoice.Value = CInt(arrSetting(140))

            ' The three radio buttons are assigned in the order 141, 142, 221, each from its own
            ' stored Boolean.
            RB_FromItems.Checked = arrSetting(141)

            RB_FromTotal.Checked = arrSetting(142)

            RB_ByQty.Checked = arrSetting(221)

            cb_CheckSysDate.Checked = arrSetting(143)

            cb_ActiveEnter.Checked = arrSetting(196)

            ' The masked boxes receive the stored start and end times as text, and the mask
            ' decides how the characters are placed.
            mtbStartTime.Text = arrSetting(146)
            mtbEndTime.Text = arrSetting(147)

            cb_ShowQtyBtn.Checked = arrSetting(148)

            CB_AutoBackup.Checked = arrSetting(149)

            cbToTimeDate.SelectedIndex = arrSetting(150)

            cb_AciveBarcode.Checked = arrSetting(151)

            cmbPrintInClose.SelectedIndex = arrSetting(155)

            cmbPerformaInvoiceType.SelectedIndex = arrSetting(156)

            cb_SplitCustomerOrder.Checked = arrSetting(157)

            cb_CloseTableorOrder.Checked = arrSetting(158)

            cb_SaveSalePrice.Checked = arrSetting(164)

            nudNoOfCopy2.Value = CInt(arrSetting(167))

            txtTakeAwayBtn.Text = arrSetting(165)
            txtDeliveryBtn.Text = arrSetting(166)


            cmdTagPrinterName.SelectedItem = arrSetting(168)

            cb_ReturnInvoiceByCasheir.Checked = arrSetting(169)

            ' Only a stored 1 checks rent, and any other value clears it.
            If arrSetting(190) = 1 Then
                CB_Rent.Checked = True
            Else
                CB_Rent.Checked = False
            End If
            Btabel.Text = arrSetting(191)
            txtPrintInvoiceValue.Text = arrSetting(192)

            cb_PrintCloseCash.Checked = arrSetting(193)
            cb_PrintFirstCloseCashReport.Checked = arrSetting(227)

            cmbPrintShilfTagType.SelectedIndex = arrSetting(109)

            cmbSysIsAutoRepair.SelectedIndex = arrSetting(195)

            Num_MaxOrderNumber.Value = CInt(arrSetting(199))

            nudCountDaysPrint.Value = CInt(arrSetting(201))

            cb_PrintReturn.Checked = arrSetting(202)

            ' This is where position 203 reaches the RP price type. The earlier RP branch has
            ' already run using the previous selection.
            cmdTypeOfPriceRP.SelectedIndex = arrSetting(203)
            CB_PrintReceiptVoucher.Checked = arrSetting(204)
            Cmb_DisplayCom.Text = arrSetting(205).ToString
            ' Checked is given a string here. "True" or "False" convert directly, and text that
            ' cannot be read as a Boolean throws.
            CB_CopyRight.Checked = arrSetting(206).ToString
            txt_AllChangeCount.Text = arrSetting(207).ToString
            CB_ShowTotalInPrintInv.Checked = arrSetting(209).ToString
            ' Positions 210 to 213 map 0 and 1 straight to indices 0 and 1, leaving other values
            ' untouched.
            If arrSetting(210) = 0 Then
                Cmb_MReports.SelectedIndex = 0
            ElseIf arrSetting(210) = 1 Then
                Cmb_MReports.SelectedIndex = 1
            End If
            If arrSetting(211) = 0 Then
                Cmb_MCustReports.SelectedIndex = 0
            ElseIf arrSetting(211) = 1 Then
                Cmb_MCustReports.SelectedIndex = 1
            End If
            If arrSetting(212) = 0 Then
                Cmb_MLanguage.SelectedIndex = 0
            ElseIf arrSetting(212) = 1 Then
                Cmb_MLanguage.SelectedIndex = 1
            End If

            If arrSetting(213) = 0 Then
                Cmb_MCustLanguage.SelectedIndex = 0
            ElseIf arrSetting(213) = 1 Then
                Cmb_MCustLanguage.SelectedIndex = 1
            End If

            Cmb_MLabelPrinter.SelectedItem = arrSetting(214).ToString
            Cmb_MCustPrinter.SelectedItem = arrSetting(215).ToString
            txtAccRunexe.Text = arrSetting(216).ToString
            CB_ShowAcc.Checked = arrSetting(217)
            CB_ShowBackup.Checked = arrSetting(218)
            ' The line size goes through Double and is then converted to the NumericUpDown's
            ' Decimal Value. Range limits still apply.
            Num_LineSize.Value = CDbl(arrSetting(219))

            ' Must run after positions 217 and 218 have set the two checkboxes. A cleared box
            ' hides its tab page.
            If Not CB_ShowBackup.Checked Then
                HideTabPage(Me.integrationTab.TabPages.Item("TabP_TabBackup"))
            End If
            If Not CB_ShowAcc.Checked Then
                HideTabPage(Me.integrationTab.TabPages.Item("TabP_TabAccountIntegration"))
                ' The flag is only ever set True here and is never reset to False when the
                ' accounting tab stays visible.
                IsNotShowAcc = True
            End If

            If arrSetting(223) = 0 Then
                Cmb_OrderInformationResolution.SelectedIndex = 0
            ElseIf arrSetting(223) = 1 Then
                Cmb_OrderInformationResolution.SelectedIndex = 1
            End If


            txt_transferserver.Text = arrSetting(224).ToString
            txt_NoVistors.Text = arrSetting(226).ToString
            ' The decimal setting is stored as a format pattern. "0.000" selects index 0, "0.00"
            ' selects index 1, and any other pattern keeps the current choice.
            If arrSetting(228) = "0.000" Then
                cmdDeceimalPlaces.SelectedIndex = 0
            ElseIf arrSetting(228) = "0.00" Then
                cmdDeceimalPlaces.SelectedIndex = 1
            End If
            cmbPrinterCheckName.Text = arrSetting(229)
            txt_API.Text = arrSetting(230)
            txt_URL.Text = arrSetting(231)
            txtTransactionFee.Text = arrSetting(262)
            ' The balance port flag is inverted like the activity flags.
            If arrSetting(232) = 0 Then
                cmbBalanceCom.SelectedIndex = 1
            ElseIf arrSetting(232) = 1 Then
                cmbBalanceCom.SelectedIndex = 0
            End If
            Cmb_BalanceCom.Text = arrSetting(233).ToString
            If arrSetting(234) = 0 Then
                CmbVideoInvoice.SelectedIndex = 0
            ElseIf arrSetting(234) = 1 Then
                CmbVideoInvoice.SelectedIndex = 1
            End If
            If arrSetting(234) = 0 Then
                CmbVideoInvoice.SelectedIndex = 0
            ElseIf arrSetting(234) = 1 Then
                CmbVideoInvoice.SelectedIndex = 1
            End If
            ' The stored value is compared with True after conversion, so only values that convert
            ' to True check the box.
            If arrSetting(235) = True Then
                cb_DisplayCashCountScreen.Checked = True
            Else
                cb_DisplayCashCountScreen.Checked = False
            End If
            TxtSecurity.Text = arrSetting(236)
            txtFirstPointStarting.Text = arrSetting(237)
            If arrSetting(238) = True Then
                chk_EnterCardManual.Checked = True
            Else
                chk_EnterCardManual.Checked = False
            End If
            ' The string is converted to the Decimal Value, so non-numeric text or a size outside
            ' the control's range throws.
            NumaricCustomerFontSize.Value = (arrSetting(239).ToString)

            CmbBlack.SelectedIndex = arrSetting(240)
            txtStartBlack.Text = arrSetting(241)

            ' Val of 0 means automatic deletion: the period combo and oldest-period text are
            ' filled, and the text box is hidden only when it holds -1. Any other value means
            ' manual deletion, which still fills both controls but hides the combo.
            If Val(arrSetting(242)) = 0 Then
                RB_DelAouto.Checked = True
                RB_DelManual.Checked = False

                CmbAouto.SelectedIndex = Val(arrSetting(243))
                TxtPeriodOldest.Text = arrSetting(244).ToString
                If Not Val(TxtPeriodOldest.Text) = -1 Then
                    TxtPeriodOldest.Visible = True
                Else
                    TxtPeriodOldest.Visible = False
                End If
            Else
                RB_DelAouto.Checked = False
                RB_DelManual.Checked = True
                CmbAouto.SelectedIndex = Val(arrSetting(243))
                CmbAouto.Visible = False
                TxtPeriodOldest.Text = arrSetting(244).ToString

            End If
            ' Positions 249 to 251 leave the box unchecked only for 0, so for example 2 counts as
            ' checked.
            If arrSetting(249) = 0 Then
                CB_PrintReportIntegration.Checked = False
            Else
                CB_PrintReportIntegration.Checked = True
            End If
            If arrSetting(250) = 0 Then
                chk_ReaptCardReader.Checked = False
            Else
                chk_ReaptCardReader.Checked = True
            End If
            If arrSetting(251) = 0 Then
                CB_PrintTotalSalesReport.Checked = False
            Else
                CB_PrintTotalSalesReport.Checked = True
            End If
            ' Customer field options and image options are plain Boolean assignments with the same
            ' late-bound conversion as above.
            CB_PhoneNo.Checked = arrSetting(252)
            CB_Email.Checked = arrSetting(253)
            CB_Name.Checked = arrSetting(254)
            CB_Address.Checked = arrSetting(255)
            cb_MinimizeImage.Checked = arrSetting(256)
            cb_TranferImages.Checked = arrSetting(260)
            CB_AutoPointCust.Checked = arrSetting(261)
            ' The tax transfer toggle takes position 245 directly. Because it is the last step,
            ' any earlier exception leaves it unchanged.
            btnTaxTransfer.IsToggled = arrSetting(245)
        Catch ex As Exception
            ' Only the exception message is shown, so the failing array position or control is not
            ' named to the user.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
