' Runs the TOTAL button sale flow for the front-office form: the grid table in dtsAllTable is
' checked, return invoices are handled on their own path, the payment dialog is shown, and its
' results are copied into oInvoice before the invoice is saved. A card may be charged before the
' save, and a sale can be diverted through AddNew_SlaveWTableMasterBlack instead of the normal
' save. After that, shared form fields are reset for the next sale. The
' bAllowCallingbtn_Total_Click flag is cleared while a sale is in progress and set again on
' failure, so that the cart can be totalled again. dCardCharged is kept across those attempts so
' the card is not charged twice.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports POSBuissnes
Imports System.IO.Ports
Imports System.Windows.Forms.ListView
Imports System.Web.UI.WebControls
Imports QuaneTec.A_SharedClass
Imports System.Net.Http
Imports Accounting.SharedClass
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports QuaneTec.SharedFunction
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.WebRequestMethods
Imports QuaneTec.clsCalendar
Imports System.Drawing.Drawing2D
Imports System.Data.Common
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.DateTime


Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current grid and form values through oInvoice.AddNew_SlaveWTableMasterBlack with
    ''' no conditions of its own. It returns that call's result and shows InvoiceNoSaved when the
    ''' call fails. Unlike the setting-based variant, it neither resets the cash state nor sets
    ''' bAllowCallingbtn_Total_Click again. On False the caller goes on to the normal
    ''' AddNew_SalveInv save.
    ''' </summary>
    Private Function AutoSendingSalesCustomerToWaitingBeacuseZeroPhone() As Boolean
        Dim bReturn As Boolean = vbFalse

        bReturn = oInvoice.AddNew_SlaveWTableMasterBlack(dtsAllTable.Tables(0), cmdCustumerName.Text, IsInvoiceWithService(), WaterID, TabelSetNo, variables.mTabel, sCustomerCarNumber, Val(tbLastOdometer.Text), Val(tbCurrentOdometer.Text),
                                                         cmdCustumerName.SelectedValue, WaterIdBeforeSplit, UserID, PointNumber, CompID, LocalBranchNo, BlackStart, StoreNo, oInvoice.iPaid_Value, CardType, CustomerCardNo, CustomerPointCount, CustomerPointPayed, ReturnPointValue,
                                                          Val(tbCurrentOdometer.Text), oInvoice.iGift_Card_No, dSubTotalMoney.ToString(FormatDecimals), AutoPointCust)

        If bReturn Then
            Return vbTrue
        Else
            ShowMessage("InvoiceNoSaved")
            Return vbFalse
        End If
    End Function

    ''' <summary>
    ''' Returns True only when btn_Services is white and the service total label reads nonzero. For
    ''' example, lblSERVICETOTAL "0.00" gives Val 0 and so False. With no As clause, the result
    ''' comes back as an Object holding the Boolean.
    ''' </summary>
    Private Function IsInvoiceWithService()
        If btn_Services.BackColor = Color.White And Val(lblSERVICETOTAL.Text) <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Diverts the sale only when all conditions hold: BlackCounter is below a nonzero
    ''' BlackSetting, the payment type is 1 or 2, the customer value is 1, the TOTAL text is below
    ''' arrSetting(192), and TableNRIDBlack is -1. And is used instead of AndAlso, so every operand
    ''' is evaluated. If any condition fails, bReturn stays False and the caller saves normally. For
    ''' example, with BlackSetting 3 and BlackCounter 2, the save succeeds and the counter becomes
    ''' 3, so the next sale is not diverted.
    ''' </summary>
    Private Function AutoSendingSalesCustomerToWaitingBeacuseSetting() As Boolean
        Dim bReturn As Boolean = vbFalse

        If BlackCounter < BlackSetting And (oInvoice.ipayment_type_No = 1 Or oInvoice.ipayment_type_No = 2) And cmdCustumerName.SelectedValue = 1 And BlackSetting <> 0 _
        And Val(btn_Total.Text) < arrSetting(192) And TableNRIDBlack = -1 Then
            bReturn = oInvoice.AddNew_SlaveWTableMasterBlack(dtsAllTable.Tables(0), cmdCustumerName.Text, IsInvoiceWithService(), WaterID, TabelSetNo, variables.mTabel, sCustomerCarNumber, Val(tbLastOdometer.Text), Val(tbCurrentOdometer.Text),
                                      cmdCustumerName.SelectedValue, WaterIdBeforeSplit, UserID, PointNumber, CompID, LocalBranchNo, BlackStart, StoreNo, oInvoice.iPaid_Value, CardType, CustomerCardNo, CustomerPointCount, CustomerPointPayed, ReturnPointValue,
                                       Val(tbCurrentOdometer.Text), oInvoice.iGift_Card_No, dSubTotalMoney.ToString(FormatDecimals), AutoPointCust)

            If bReturn Then
                If BlackSetting <> 0 Then
                    BlackCounter += 1
                End If
                ' On success the cash parameters are reset here; the caller then clears the grid
                ' and leaves the click handler.
                ResetParametersAndCloseCash()
                Return vbTrue
            Else
                ShowMessage("InvoiceNoSaved")
                ' The TOTAL button is allowed again before returning False, after which the caller
                ' still tries the normal save.
                bAllowCallingbtn_Total_Click = vbTrue
                Return vbFalse
            End If
        End If
        Return bReturn
    End Function

    ''' <summary>
    ''' Forces the total labels and the TOTAL button to repaint at once, before the handler goes on
    ''' to modal dialogs.
    ''' </summary>
    Private Sub RefreshValues()
        lblSubTotal.Refresh()
        lblTAXTOTAL.Refresh()
        lbl_ETB.Refresh()
        lblDISCUNTTOTAL.Refresh()
        lblSERVICETOTAL.Refresh()
        btn_Total.Refresh()
    End Sub

    Private Sub btn_Total_Click(sender As System.Object, e As System.EventArgs) Handles btn_Total.Click
        ' The point card number is captured first because nPointCardNumber is cleared during the
        ' reset, while CalcPoints at the end still needs it.
        Dim ptnumber As String = nPointCardNumber
        ' Writes the grid table to the debug output: the row and column counts, each column
        ' caption, then each row's values joined by " | ". Debug.Print only runs in builds with
        ' DEBUG defined.
        Debug.Print("Rows in dtsAllTables : " & dtsAllTable.Tables(0).Rows.Count)
        Debug.Print("Columns in dtsAllTables : " & dtsAllTable.Tables(0).Columns.Count)

        For Each col As DataColumn In dtsAllTable.Tables(0).Columns
            Debug.Print("Columns : " & col.Caption)
        Next
        If dtsAllTable.Tables(0).Rows.Count > 0 Then
            Debug.Print("Values : ")
            For Each row As DataRow In dtsAllTable.Tables(0).Rows
                Dim sRowData As String = ""
                For Each col As DataColumn In dtsAllTable.Tables(0).Columns
                    sRowData &= row(col).ToString() & " | "
                Next
                ' TrimEnd removes only the trailing space. For example, values "A" and "2" build
                ' "A | 2 | ", which prints as "A | 2 |".
                Debug.Print(sRowData.TrimEnd(" "))
            Next
        End If

        RefreshValues()
        ' These guards exit before any state changes: an empty grid, a zero quantity, or a
        ' customer still to be chosen.
        If Not CheckGridContaineProducts() Then
            ShowMessage("PleaseIncludeProducts")
            Exit Sub
        End If

        If Not CheckValidationValues() Then
            ShowMessage("PleaseQuantityZero")
            Exit Sub

        End If

        Dim isAllIsOK As Boolean = vbFalse
        Dim ReturnInvoicInsert As Boolean = vbFalse
        Dim ReturnID As Integer = -1
        Dim InvoiceValue As Double = 0
        Dim bIsResult As Boolean = False
        Dim IsWastedOrSampleOrProduct As Boolean = False
        Dim TypeIsWasted As Boolean = False
        ' Compute returns DBNull when there are no rows or all TaxV values are null. That case is
        ' checked in the cash branch, where TaxPartial then stays 0. The same applies to
        ' DiscountV.
        Dim ParamaceValue As Object = dtsAllTable.Tables(0).Compute("Sum(TaxV)", "")
        Dim TaxPartial As Decimal

        Dim DiscountValue As Object = dtsAllTable.Tables(0).Compute("Sum(DiscountV)", "")
        Dim DiscountPartial As Decimal
        If ChooseCustomer() Then
            ShowMessage("PleaseChooseCustomer")
            Exit Sub
        End If

        ' The point counter is marked here and updated once the payment completes, only for a
        ' customer other than 1 with a card. Zeroing ParamCounterOfQty stops a second click from adding the same count again.
        Dim bUpdatePointCounter As Boolean = False
        If nformationOFOrdersGV.Rows.Count > 0 Then
            If cmdCustumerName.SelectedValue <> 1 Then
                If PCardNo <> "" Then
                    bUpdatePointCounter = True
                End If
            End If
        End If
        ' PremiumTotal keeps the total before any tax is added, for the premium form opened after
        ' the sale.
        PremiumTotal = dTotalPrice
        StoreNo = Val(cmbStore.SelectedValue)
        PrintCrystalReport.TypePrice = cmbTypePrice.SelectedValue
        ' The user account status is checked only when CheckSystemDateAndTime returns False.
        If CheckSystemDateAndTime() = False Then
            If CheckUserStatus() = False Then
                ShowMessage("UserAccountClosed")
                Exit Sub
            End If
        End If

        ' In auto-repair mode the sale needs a selected car and a non-negative traveled distance.
        ' Otherwise the handler exits without a message.
        If bSysIsAutoRepair Then
            If Not CheckIfSelectCarOfCustomer() Then
                Exit Sub
            ElseIf Val(tbTraveledDistance.Text) < 0 Then
                Exit Sub
            End If
        End If

        objCust.name = cmdCustumerName.Text
        objCust.subject = ChangeMessages("CashAboutInvoiceNo")

        ' Setting 87 forces the hold flag off, so the hold ticket printing further down can run.
        If arrSetting(87) = 1 Then
            InvoiceHold = False
        End If

        ' A return invoice is handled fully here and never reaches payment. If the save fails, the
        ' label shows the failure and the grid is kept. If it succeeds, the grid is cleared, the
        ' return may be sent to tax when setting 245 is 1, and the return invoice is printed.
        If ReturnInvoice = vbTrue Then
            If SelectedProductToReturn() Then
                If SaveDataInvoiceRetrunInMasterAndSlaveReturn() Then
                    ApplyingPointsSystemUponReturn()
                    ReturnCashType = False
                    ReturnPointsType = False

                Else
                    UpdateLabelTheChange("ReturnProduct", "Failure")
                    Exit Sub
                End If
                UpdateLabelTheChange("ReturnProduct", "Successfully")
                POSBuissnes.clsShared.DataTableCleaning(dtsAllTable.Tables(0))
                If arrSetting(245) = 1 Then
                    TransferReturnInvoicesToTax(InvoiceNo)
                End If
                ProceduresPostReturnProducts()
                PrintReturnIncoice()
            Else
                ShowMessage("PleaseSelectProducts")
                Exit Sub
            End If
            Exit Sub
        End If

        ' Return-only mode and a blocked quantity increase both stop before the sale itself.
        If OnlyReturnProcess = True Then
            Exit Sub
        End If

        If AllowIncreaseQty = False Then
            Exit Sub
        End If

        ' The sale runs only with a positive total and the flag set. The flag is cleared right
        ' after, so further clicks are ignored until a failure or the reset sets it again. A zero
        ' total skips straight to the reset below.
        If dTotalPrice > 0 And bAllowCallingbtn_Total_Click = vbTrue Then

            ' A new cart (nR_ID -1) prints a hold ticket unless it is on hold. A retrieved one
            ' instead deletes its zero-quantity grid rows, by barcode, from the held slave table.
            If nR_ID = -1 Then
                If InvoiceHold Then
                Else
                    If PrintHoldBuissnes And Not OrderNumberingMethode Then
                        If bSysIsAutoRepair Then
                            ' IIf evaluates both branches. The customer name is passed only when
                            ' the selected value is above 1, and an empty string otherwise.
                            PrintCrystalReport.PrintHoldCrystalReporAutoRepairt(dtsAllTable.Tables(0), nR_ID, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold, $"{sCustomerCarNumber}   {sCarType}")
                        Else
                            PrintCrystalReport.PrintHoldCrystalReport(dtsAllTable.Tables(0), nR_ID, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold)
                        End If

                    End If
                End If
            Else
                For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                    If Val(dtsAllTable.Tables(0).Rows(i)("Quantity").ToString) = 0 Then
                        PrintCrystalReport.DeleteItemFromSlaveTableByHoldNumber(dtsAllTable.Tables(0).Rows(i)("Barcode"), HoldNumber)
                    End If

                Next
            End If
            cmdCustumerName.Enabled = True
            AllowToSaveInvoice = False
            bAllowCallingbtn_Total_Click = False

            lbl_Change.Text = ChangeMessages("Change")
            lbl_LastInvoiceValue.Text = ChangeMessages("InvoiceValue") & " " & vbCrLf & dTotalPrice.ToString("0.00")

            ' For a green customer, tax is added to dTotalPrice before payment. It is subtracted
            ' again at the end of the cash branch.
            If cmdCustumerName.ForeColor = Color.Green Then
                dTotalPrice += dTotalTax
            End If

            ' Function Added To calculate the total price of product in the Grid with no combo
            FindTotalPriceItemOfNonComboForTheDiscount()


            nCustIDForReceiptVoucher = cmdCustumerName.SelectedValue
            RetriveDiscountCustomer()

            ' The payment dialog runs only when the payment menu text equals the change menu text.
            ' In any other case bIsResult stays False and the cancellation handling below applies.
            Select Case tmsPayment.Text
                Case tmsChange.Text ' Cash
                    Dim totalprice As Double = 0, totalpricebeforetax As Double = 0

                    ' An EBT customer passes TotalPriceInvoice and the total minus tax. Other
                    ' customers pass dTotalPrice and TotalPriceWithEBT. The formatted strings are
                    ' converted back to Double.
                    If CustEBT Then
                        totalprice = TotalPriceInvoice.ToString(FormatDecimals)
                        totalpricebeforetax = dTotalPrice - dTotalTax
                    Else
                        totalprice = dTotalPrice
                        totalpricebeforetax = TotalPriceWithEBT.ToString("0.000")
                    End If

                    ' Offers switching the cash customer (1) to customer value 1000000 when the
                    ' EBT label total is nonzero. It offers the reverse switch when that customer
                    ' has a zero EBT total.
                    If Val(lbl_totalETB.Text) <> 0 And cmdCustumerName.SelectedValue = 1 Then

                        Dim result As DialogResult = MessageBox.Show("Do you want to Change Customer To EBT?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)


                        If result = DialogResult.Yes Then
                            cmdCustumerName.SelectedValue = 1000000
                        End If
                    ElseIf cmdCustumerName.SelectedValue = 1000000 And Val(lbl_totalETB.Text) = 0 Then
                        Dim result As DialogResult = MessageBox.Show("Do you want to Change Customer To Cash?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                        If result = DialogResult.Yes Then
                            cmdCustumerName.SelectedValue = 1
                        End If
                    End If

                    If ParamaceValue IsNot DBNull.Value Then
                        ' The sum is rounded to two places through its string form. For example,
                        ' 3.456 formats as "3.46" and parses back to 3.46.
                        TaxPartial = Decimal.Parse(Convert.ToDecimal(ParamaceValue).ToString("0.00"))
                    End If

                    If DiscountValue IsNot DBNull.Value Then
                        DiscountPartial = Decimal.Parse(Convert.ToDecimal(DiscountValue).ToString("0.00"))
                    End If

                    Using frmPayment As New frmPayment2(InvoiceHold, PressF5, IIf(IsNumeric(CmbSelesMan.SelectedValue), CmbSelesMan.SelectedValue, 0), TaxPartial,
                                                            cmdCustumerName.Text, CountEBTWithoutTax.ToString(FormatDecimals), totalpricebeforetax, totalprice, CustEBT,
                                                            Val(lbl_totalETB.Text), CallCenter, Extension, SalesMan, ParmaceStr, DiscountPartial)
                        frmPayment.CallChk = CallChBox.Checked
                        frmPayment.ifCustumerIsTaxFree = ifCustumerIsTaxFree
                        frmPayment.nPaymentsType = 1
                        frmPayment.SelectedValueCustomerCombo = cmdCustumerName.SelectedValue
                        ' For an EBT customer whose EBT total differs from the full total,
                        ' automatic closing for a table reservation is turned off.
                        If CustEBT And Not lbl_totalETB.Text = btn_Total.Text Then
                            bCloseTheInvoiceAutomaticForTableReservation = False
                        End If

                        frmPayment.bCloseTheInvoiceAutomaticForTableReservation = bCloseTheInvoiceAutomaticForTableReservation
                        frmPayment.CashierID = dtCashier.Rows(0)("Users_ID")
                        frmPayment.CardChargedBefore = dCardCharged
                        frmPayment.ShowDialog()
                        ' The amount already charged grows by the sum of PayValue over the
                        ' multi-payment rows marked paid. For example, 0 before plus paid rows of
                        ' 10 and 5 gives 15. Any nonzero value stops the card charge further down.
                        dCardCharged = frmPayment.CardChargedBefore + If(frmPayment.DtMultiPayment Is Nothing, 0, Val(frmPayment.DtMultiPayment.Compute("Sum(PayValue)", "IsPaid = True").ToString))
                        AssigningDelivery(frmPayment)

                        AssigningBypass(frmPayment.Bypass)
                        CalculationNetTotal(frmPayment.bIsDoneAndSave)
                        AddNewCustomerFormScreenPayment(frmPayment.bIsAddNewUser)
                        CardType = frmPayment.CardType
                        ParDeliveryValue = frmPayment.ParDeliveryValue
                        bIsResult = frmPayment.bIsDoneAndSave
                        PrintToA4 = frmPayment.PrintToA4
                        oInvoice.ipayment_type_No = frmPayment.nPaymentsType
                        _IdTransaction = frmPayment.nPaymentsType
                        oInvoice.ODTPaymentType = frmPayment.DtMultiPayment
                        SetCompIdAndBranchIdInPrintCrystalReportFile(stCompInfo.compId, stCompInfo.branchId)
                        lbl_ChangeValue.Text = Val(frmPayment.returnVlue).ToString("0.00")
                        lblP2.Text = "0.000"
                        ' Payment type 3 on the cash customer switches the customer value to
                        ' 10000001.
                        If frmPayment.nPaymentsType = 3 AndAlso cmdCustumerName.SelectedValue = 1 Then
                            cmdCustumerName.SelectedValue = 10000001
                        End If
                        AssigningCustomerInfo(frmPayment)
                        IsSaveDeleviry = frmPayment.IsSaveDeleviry
                        CalculationCustomerPointCount()
                        DealingWithInvoiceCredit()
                        InvoiceHold = False
                        IsDisableCust = True

                        'Check each  itemName(Saled)  Satisfied to link with setting If(Payed Or Credit) to changing the PriceLevel
                        SaveedItemsPriceAccordingToLastSale()
                        'Dealing with Gifts
                        DealingWithGifts(frmPayment, InvoiceValue)
                        FillTaxFreeCardNoIn_ObjectInvoice(frmPayment)
                        FillChequeNoIn_ObjectIncoice(frmPayment)
                        If frmPayment.bIsTaxFree Then
                            TaxFree()
                        End If

                        ' The dialog's remaining outcomes are read before disposal: a return,
                        ' wasted or sample goods, and staff meals. They select the branch taken
                        ' when the payment did not complete.
                        oInvoice.iOrder_Type_No = frmPayment.iOrder_Type_No
                        ReturnInvoicInsert = frmPayment.isReturnPruduct
                        IsWastedOrSampleOrProduct = frmPayment.bIsWastedAndSample
                        TypeIsWasted = frmPayment.bTypeIsWasted
                        isAllIsOK = frmPayment.bStaffMeals
                        ReturnID = frmPayment.nUserID
                        frmPayment.Dispose()
                        DealingWithDeliveryOrders()
                        'If i dealing with split 
                        DealingWithCashAfterSplit()
                        If cmdCustumerName.ForeColor = Color.Green Then
                            dTotalPrice -= dTotalTax
                        End If
                    End Using
                Case Else

            End Select

            ' Tax handling is chosen by whether the company includes tax.
            If Not CompanyIncludeTax Then
                'Dealing with Sales without Tax 
                DealingWithSalesWithoutTax()
            Else
                ' Dealing with Sales with Tax 
                DealingWithSalesWithTax()
            End If

            If bIsResult Then
                If bUpdatePointCounter Then
                    POSBuissnes.Invoice.UpdatePointCounter(ParamCounterOfQty, PCardNo)
                    ParamCounterOfQty = 0
                End If
                ' These steps fill oInvoice before any save. The paid value computed here is the
                ' amount the card is charged.
                AssigningWaterId()
                FillInfoNewIncoiceInObjectIncoice()
                AssigningDeliveryValue(Delevry)
                CalculationPaidValueIn_ObjectInvoice()
                PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime("", "", "", nR_ID)

                ' In edit mode the existing invoice is updated, and any nonzero EditInvoiceNo
                ' counts as True. Success runs the post-update steps and returns without the reset
                ' below. Failure allows TOTAL again.
                If EditInvoiceNo Then
                    If oInvoice.Update_SalveInv(EditInvoiceNo, dtsAllTable.Tables(0), StoreNo, ParDeliveryValue, oInvoice.iGift_Card_No, oInvoice.iPaid_Value, PointNumber,
                   CardType, CustomerCardNo, CustomerPointCount, CustomerPointPayed, ReturnPointValue, WaterID, sCustomerCarNumber,
                   Val(tbCurrentOdometer.Text), DtUpdate, CompID, LocalBranchNo, dSubTotalMoney.ToString(FormatDecimals), AutoPointCust, Delevry, changeValQty) = 1 Then
                        PostInvoiceUpdateProcedures()
                        Exit Sub
                    End If
                    ShowMessage("InvoiceNoSaved")
                    bAllowCallingbtn_Total_Click = vbTrue
                    Exit Sub
                End If

                If DtBluePaySetting IsNot Nothing Then
                    ' The card is charged before the invoice is saved, and only when pay settings
                    ' exist, a card number was entered and an earlier try of this sale did not
                    ' charge it already. A failed charge exits without saving or resetting.
                    If DtBluePaySetting.Rows.Count AndAlso CCardNumber <> "" AndAlso dCardCharged = 0 Then
                        ' The card details are set first, then the paid amount is authorized, then
                        ' the transaction is processed and checked.
                        payment.setCCInformation(CCardNumber, nExpirationCard, nCVV2)
                        payment.auth(oInvoice.iPaid_Value.ToString)
                        payment.process()
                        If Not payment.isSuccessfulTransaction Then
                            ShowMessage("Transaction false")
                            Exit Sub
                        End If
                        dCardCharged = oInvoice.iPaid_Value
                    End If
                End If
                ' With the server setting on, and outside a reprint, a sale can be diverted. A
                ' customer with a zero phone is always sent through the unconditional save, and
                ' others only when the setting conditions hold. A diverted sale clears the grid
                ' and skips the normal save and the reset.
                If My.Settings.BlackSettingServer And Not SourceInvoiceFromRePrint Then
                    If IsCustomerHasZeroPhone(cmdCustumerName.SelectedValue) Then

                        If AutoSendingSalesCustomerToWaitingBeacuseZeroPhone() Then
                            btnAllDelete()
                            Exit Sub
                        End If

                    Else

                        If AutoSendingSalesCustomerToWaitingBeacuseSetting() Then
                            btnAllDelete()
                            Exit Sub
                        End If
                    End If

                End If

                ' The normal save returns 1 on success. Delivery saving and the optional tax
                ' transfer follow, and then the post-add procedures before the reset.
                If oInvoice.AddNew_SalveInv(dtsAllTable.Tables(0), StoreNo, ParDeliveryValue, oInvoice.iGift_Card_No, oInvoice.iPaid_Value, PointNumber, CardType, CustomerCardNo, CustomerPointCount, CustomerPointPayed, ReturnPointValue, WaterID, sCustomerCarNumber,
                    Val(tbCurrentOdometer.Text), CompID, TableNRIDBlack, InvTransTaxType, LinkTransTax, UserNmTransTax, PasswordTransTax, Bypass, dSubTotalMoney.ToString(FormatDecimals), AutoPointCust, Delevry,
                             oInvoice.ipayment_type_No, hVisitorNo, oInvoice.iBranch_No, bIsResult, Delevry, cmdCustumerName.SelectedValue, netTotal, Driverdate, DriverTime, txt_Addresess.Text, Txt_PhoneNo.Text, cmdCustumerName.Text, _IdTransaction, CompTaxID, ClientID, SecretKey) = 1 Then

                    If IsSaveDeleviry Then
                        SaveDeleviry(Delevry)
                    End If

                    If arrSetting(245) = 1 Then
                        TransferInvoicesToTax(oInvoice.iInv_No)
                    End If
                    ProceduresPostAddingTheNewInvoice()
                Else
                    ShowMessage("InvoiceNoSaved")
                    ' On a failed save the grid is kept and the button is enabled again for
                    ' another try, which does not charge the card charged for it again.
                    bAllowCallingbtn_Total_Click = vbTrue
                    Exit Sub
                End If
            Else
                ' When payment did not complete, the dialog's choice decides the branch. It can be
                ' a return invoice under InvoiceNo "0" that then clears the grid, wasted or sample
                ' goods, or a staff meal for the returned user ID.
                If Not bIsResult And ReturnInvoicInsert Then
                    InvoiceNo = "0"
                    DealingWithReturnInvoice()
                    TransferReturnInvoiceToTax()
                    ReturnInvoicInsert = False
                    btnAllDelete_Click(sender, e)
                Else
                    If IsWastedOrSampleOrProduct Then
                        DealingWithWastedAnsSample(TypeIsWasted)
                        IsWastedOrSampleOrProduct = vbFalse
                    Else
                        If isAllIsOK Then
                            DealingWithStaffMeals(ReturnID)
                            isAllIsOK = vbFalse
                        Else
                            ' When the payment is cancelled and no special sale applies, the cart
                            ' and its customer stay, TOTAL takes them again, and the reset below
                            ' is skipped.
                            bAllowCallingbtn_Total_Click = vbTrue
                            CmdCustomerIndexProcessing = False
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If

        ' The reset is reached after a completed sale, a special sale, or a zero total. The cash
        ' customer also gets the first price type back.
        If cmdCustumerName.SelectedValue = 1 Then
            cmbTypePrice.SelectedIndex = 0
            TypePrice = 1
        End If
        ' A screen transaction is recorded only when setting 163 is on, the invoice was not
        ' retrieved from a table, and it is not a return.
        If arrSetting(163) = 1 AndAlso TableNoFromRetrieve = 0 AndAlso Not ReturnInvoice Then
            DealingWithScreenTransactions(POSBuissnes.A_SharedClass.enOrderStatus.InProcess.ToString, oInvoice.iInv_No, 0, frm_HoldTablesInsert.Note)
        End If
        ClearCache()
        MoneyRequired()
        bAllowCallingbtn_Total_Click = vbTrue
        AllowToSaveInvoice = vbTrue
        dTotalPrice = 0
        Delevry = 0
        dtsAllTable.Dispose()
        bCloseTheInvoiceAutomaticForTableReservation = False
        AllowIncreaseQty = True
        CardType = ""
        CustomerPointCount = 0.0
        CustomerPointPayed = 0.0
        ReturnPointValue = 0.0
        tbBarCode.Focus()
        nPointCardNumber = ""
        InvoiceNo = ""
        CustomerCardNo = ""
        btn_Services.BackColor = Color.White
        btn_PrintProfoma.Visible = False
        btn_SplitTables.Visible = False
        If CallChBox.Checked Then
            PhoneNO.Text = ""
            PhoneNO.Tag = PhoneNO.Text
            PhoneNO.Focus()
        Else
            tbBarCode.Focus()
        End If
        ' After the sale, the premium form or the receipt voucher opens for the customer ID saved
        ' before payment. This happens only when the payment dialog was not exited, and IsExit is
        ' then cleared. The premium amount is rounded to three places.
        If FlagPremuims = 1 And FlagCust = 1 And frmPayment2.IsExit = False Then
            Frm_Premiums.nCustIDFromSales = nCustIDForReceiptVoucher
            Frm_Premiums.SalePrice = System.Math.Round(PremiumTotal, 3)
            Frm_Premiums.bFromSalesOpen = True
            Frm_Premiums.IsDetails = False
            Frm_Premiums.ShowDialog()
            Frm_Premiums.bFromSalesOpen = False
            FlagCust = 0
            FlagPremuims = 0

        Else
            If FlagCust = 1 And frmPayment2.IsExit = False Then
                Using frm As New frm_ReceiptVoucher
                    frm.nCustIDFromSales = nCustIDForReceiptVoucher
                    frm.bFromSalesOpen = True
                    frm.TreeRecVouch.Enabled = False
                    frm.ShowDialog()
                End Using
                FlagCust = 0
            End If

        End If
        frmPayment2.IsExit = vbFalse
        ' IsDisableCust is set once the payment dialog has run, and here it is only cleared.
        ' Without it, the address, phone and edit number are cleared unless IsCusDonSav is set.
        If IsDisableCust = True Then
            IsDisableCust = vbFalse
        Else
            If IsCusDonSav = vbFalse Then
                txt_Addresess.Text = ""
                Txt_PhoneNo.Text = ""
                II = 0
                EditInvoiceNo = 0

            End If
        End If

        If CB_SelectAll.Checked Then
            CB_SelectAll.Checked = False
        End If

        EditInvoiceNo = 0

        ' The customer combo returns to its first entry unless a cancelled payment kept the
        ' customer. The flag is then cleared for the next sale.
        If CmdCustomerIndexProcessing = False Then
            cmdCustumerName.SelectedIndex = 0
        End If
        CmdCustomerIndexProcessing = False

        IsSplitAndMarge = vbFalse
        SourceInvoiceFromRePrint = vbFalse
        oInvoice.ResetValues()
        ' Points are recalculated with the card number captured on entry, because the field itself
        ' was cleared above.
        CalcPoints(ptnumber, 0)
    End Sub


End Class
