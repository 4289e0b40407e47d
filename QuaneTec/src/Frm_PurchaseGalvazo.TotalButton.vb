' Saves a purchase invoice when the total button is clicked. It first checks for grid rows, a
' valid transaction date and a supplier invoice number. It then creates a new purchase or rewrites
' an existing one, depending on whether txtTransNo holds the next free number. After a save it
' records serial moves for some purchase statuses, posts the invoice to accounting and opens the
' cash drawer for one pay type. It then releases any held invoice, resets the form and proposes
' the next transaction number. AllowToSaveInvoice is False while the save runs, and every exit
' after that point sets it back to True.
Imports POSBuissnes
Partial Public Class Frm_PurchaseGalvazo
    Inherits Form

    Private Sub btnTotal_Click(sender As Object, e As EventArgs)
        ' With an empty grid the handler leaves before AllowToSaveInvoice is touched, so the flag
        ' keeps its previous value.
        If GV_InformationOFOrders.Rows.Count <= 0 Then
            Exit Sub
        End If
        Try

            ' Or evaluates both sides, so Tables(0) must exist even when the total price alone
            ' would pass. If neither side holds, nothing is saved, but the reset code after this
            ' block still runs.
            If (modGame.dTotalPrice > 0 Or dtsAllTable.Tables(0).Rows.Count > 0) Then

                AllowToSaveInvoice = False

                Dim userID, pOnt, branchNo, suppleyID, categoryID, payType, status,
                    invoiceTax, invoiceType, asCostWithoutTax, byBarcode, trans_No, IsSales
                Dim wmmmm As Integer = -1
                ' When the supplier combo is shown in green, the module-level total gets the tax
                ' added to it. This changes the shared value, not a local copy.
                If cmbSuppliersNames.ForeColor = Color.Green Then
                    dTotalPrice += dTotalTax
                End If

                FindTotalPriceItemOfNonComboForTheDiscount()
                Dim trnsferPurchase As New Invoice
                Dim _voucherStatus As Boolean = False
                Dim voucherNo
                ' This check guards the later CDate(mtxtTransDate.Text) calls, so those
                ' conversions cannot fail on the date text.
                If Not IsDate(mtxtTransDate.Text) Then
                    Dim frs As New frm_Msg(ChangeMessages("PleaseInterVoucherDate"), False, 0)
                    frs.ShowDialog()
                    AllowToSaveInvoice = True
                    Exit Sub
                End If

                If tbSupplierInvoiceNumber.Text.Trim = "" Then
                    Dim frs As New frm_Msg(ChangeMessages("PleaseInterSupplierInvoice"), False, 0)
                    frs.ShowDialog()
                    AllowToSaveInvoice = True
                    Exit Sub

                End If

                voucherNo = tbSupplierInvoiceNumber.Text
                _voucherStatus = True

                ' The first pay-type entry maps to 7 and any other entry maps to 1. Only 1 can
                ' open the cash drawer further down.
                payType = IIf(cmbPayType.SelectedIndex = 0, 7, 1)
                ' The invoice type is the 1-based position in the combo, so index 0 becomes type
                ' 1.
                invoiceType = cmbTransType.SelectedIndex + 1
                Store_No = cmbStore.SelectedValue
                asCostWithoutTax = -1
                invoiceTax = cmbInvoiceTax.SelectedIndex
                byBarcode = -1
                wmmmm = My.Settings.UserId
                Dim InvoiceDetails As Object = ""
                ' The day-count value is passed unchanged as an argument to every
                ' AddNew_MasterPurchase call.
                Dim unloack As Object = Num_DayCount.Value

                'Get value for trnsferPurchase
                If _voucherStatus Then
                    status = 1
                    suppleyID = cmbSuppliersNames.SelectedValue
                    ' An empty dtCashier table throws here, and the outer Catch then reports the
                    ' database error message.
                    userID = dtCashier.Rows(0)("Users_ID")
                    pOnt = modGame.PointNumber

                    ' Val reads only the leading number, so "125.50 SR" gives 125.5 and text with
                    ' no leading digits gives 0.
                    IsSales = Microsoft.VisualBasic.Val(lblNet.Text)

                    'Make Each Item In Pur inovice Price Before Tax If Equal True
                    arrSetting = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
                    ' When setting 119 is 1, each detail row stores its price before tax. For
                    ' example, 115 with a 15 tax becomes 115 / 1.15 = 100. Row i of the table is
                    ' paired with grid row i, so both must have the same order and count.
                    If arrSetting(119) = 1 Then
                        For i As Integer = 0 To GV_InformationOFOrders.Rows.Count - 1
                            dtsAllTable.Tables(0).Rows(i)("ItemSalePrice") = GV_InformationOFOrders.Rows(i).Cells("Col_ItemSalePrice").Value / (1 + GV_InformationOFOrders.Rows(i).Cells("Tax").Value / 100)
                        Next
                    End If

                    ' An empty number or max + 1 means a new invoice. For example, with max 40, a
                    ' value of 41 takes this branch, while 35 takes the edit branch below.
                    If (txtTransNo.Text.Trim = "" OrElse CDbl(txtTransNo.Text) = CDbl(Val(Purchase.GetMaxPurchaseNo)) + 1) Then
                        ' PNo is 0 for a new purchase. The edit branch sets it to the existing
                        ' number instead.
                        Purchase.PNo = 0
                        Dim isSaved As Boolean = False

                        ' Status 2 takes its branch from cmbBranches and passes ReceivedStore.
                        ' Statuses 1, 3, 4, 5, 6 and 7 use cmbStore and pass Nothing. Any other
                        ' status leaves isSaved False, which leads to the failure message.
                        Select Case Purchase_Status_No
                            Case 1, 4, 6, 7
                                branchNo = cmbStore.SelectedValue

                                isSaved = Purchase.AddNew_MasterPurchase(userID, pOnt, status, branchNo, Store_No, suppleyID, categoryID, payType, Purchase_Status_No,
                                               invoiceTax, asCostWithoutTax, byBarcode, invoiceType, IsSales,
                                               trans_No, dtsAllTable.Tables(0), voucherNo, txtNots.Text, CB_CostWithOutTax.Checked, CB_CostWithOutTax.Checked, CDate(mtxtTransDate.Text),
                                               unloack, True, Nothing, Nothing, Nothing, chB_changePrice.Checked)
                                branchNo = Nothing

                            Case 2

                                branchNo = cmbBranches.SelectedValue
                                isSaved = Purchase.AddNew_MasterPurchase(userID, pOnt, status, branchNo, Store_No, suppleyID, categoryID, payType, Purchase_Status_No,
                                               invoiceTax, asCostWithoutTax, byBarcode, invoiceType, IsSales,
                                               trans_No, dtsAllTable.Tables(0), voucherNo, txtNots.Text, CB_CostWithOutTax.Checked, CB_CostWithOutTax.Checked, CDate(mtxtTransDate.Text),
                                               unloack, True, Nothing, Nothing, ReceivedStore, chB_changePrice.Checked)
                                ReceivedStore = Nothing
                                branchNo = Nothing

                            Case 5, 3
                                branchNo = cmbStore.SelectedValue
                                isSaved = Purchase.AddNew_MasterPurchase(userID, pOnt, status, branchNo, Store_No, suppleyID, categoryID, payType, Purchase_Status_No,
                                               invoiceTax, asCostWithoutTax, byBarcode, invoiceType, IsSales,
                                               trans_No, dtsAllTable.Tables(0), voucherNo, txtNots.Text, CB_CostWithOutTax.Checked, CB_CostWithOutTax.Checked, CDate(mtxtTransDate.Text),
                                               unloack, True, Nothing, Nothing, Nothing, chB_changePrice.Checked)

                        End Select


                        If isSaved Then

                            ' These values are captured before the form fields are cleared further
                            ' down.
                            V_TransNo = Val(txtTransNo.Text)
                            V_SupplierNo = cmbSuppliersNames.SelectedValue
                            V_SupplierInvNo = tbSupplierInvoiceNumber.Text
                            V_DateDayCount = dtp_DateDayCount.Text
                            V_Net = lblNet.Text
                            Dim Msg As String = ""

                            loadFrmPaymentVoucher()
                            ' In this new-invoice path an accounting exception is not caught
                            ' locally. It reaches the outer Catch, which shows the database error
                            ' even though the purchase was already saved.
                            TransferToAccount(isSaved, Purchase_Status_No)

                            Select Case Purchase_Status_No
                                Case 1

                                    Dim Ds As New DataSet
                                    ' The id is read after the save, so it is the maximum purchase
                                    ' number as it stands at that moment.
                                    Dim trnID As Integer = Purchase.GetMaxPurchasesNo()

                                    ' Every detail row is compared with every captured serial. A
                                    ' serial is recorded once for each detail row whose barcode
                                    ' equals its product, so repeated barcodes produce repeated
                                    ' moves.
                                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                        For j As Integer = 0 To serialArrFinal.Rows.Count - 1
                                            Dim As_Serial As New Serial
                                            As_Serial.Prodect = serialArrFinal.Rows(j)("Prodect").ToString
                                            As_Serial.SerialNumber = serialArrFinal.Rows(j)("SerialNumber").ToString
                                            Dim barcode As String = dtsAllTable.Tables(0).Rows(i)("Barcode").ToString

                                            If barcode = As_Serial.Prodect Then
                                                ' For status 1 the purchase id goes in the third
                                                ' argument. The status 5 branch passes it in the
                                                ' fifth argument instead.
                                                Serial.AddSerialMove(As_Serial.SerialNumber, "0", trnID, "0", "0", As_Serial.Prodect)
                                            End If

                                        Next
                                    Next
                                    ' The captured serials are cleared so they are not applied
                                    ' again to the next invoice.
                                    serialArrFinal.Rows.Clear()
                                Case 5
                                    'Unnl approve wasn't save serial in serials move

                                    Dim Ds As New DataSet
                                    Dim trnID As Integer = Purchase.GetMaxPurchasesNo()

                                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                        For j As Integer = 0 To dsInformastionserial2.Tables(0).Rows.Count - 1
                                            If dsInformastionserial2.Tables(0).Rows(j)("Tran").ToString Then
                                                Dim As_Serial As New Serial
                                                As_Serial.Prodect = dsInformastionserial2.Tables(0).Rows(j)("ProdactID").ToString
                                                As_Serial.SerialNumber = dsInformastionserial2.Tables(0).Rows(j)("SerialNumberID").ToString
                                                Dim barcode As String = dtsAllTable.Tables(0).Rows(i)("Barcode").ToString

                                                If barcode = As_Serial.Prodect Then
                                                    Serial.AddSerialMove(As_Serial.SerialNumber, "0", "0", "0", trnID, As_Serial.Prodect)
                                                End If
                                            End If

                                        Next
                                    Next
                                    serialArrFinal.Rows.Clear()
                            End Select

                            ' The detail rows are cleared only after a successful new save. On
                            ' failure they are kept so the user can retry.
                            dtsAllTable.Tables(0).Clear()
                        Else

                            Dim fs As New frm_Msg(ChangeMessages("Unabletoaddtothedatabasepleasecheckofficial"), False, 0)
                            fs.ShowDialog()
                            AllowToSaveInvoice = True
                            Exit Sub
                        End If

                    Else
                        ' Before the existing invoice is rewritten, ReQty is called with the
                        ' store, received store and branch remembered from that invoice. Those
                        ' values are then zeroed so they are not applied twice.
                        ReQty(PV_StoreNo, PV_ReivedStore, PV_BranchNo, Purchase_Status_No)
                        Dim isSaved As Boolean = False

                        PV_StoreNo = 0
                        PV_ReivedStore = 0
                        PV_BranchNo = 0

                        ' Accounting cleanup happens only when an accounting connection string is
                        ' set. The purchase-to-voucher link is deleted only when DeleteAccount
                        ' returns a non-zero result.
                        If Purchase.ConStrAccount <> "" Then
                            Dim DtAccTrans As DataTable = Account.GetPurchaseTrans(txtTransNo.Text)
                            If DtAccTrans.Rows.Count > 0 Then
                                Dim v_no As Integer = AccountNew.DeleteAccount(DtAccTrans.Rows(0)("Vo_no"), DtAccTrans.Rows(0)("VtP"))
                                If v_no <> 0 Then
                                    Account.DeletPurchaseTrans(txtTransNo.Text)

                                End If
                            End If
                        End If


                        ' PNo carries the existing number, so the save below targets that
                        ' purchase.
                        Purchase.PNo = Val(txtTransNo.Text)
                        Select Case Purchase_Status_No
                            Case 1, 4, 6, 7

                                branchNo = cmbStore.SelectedValue

                                isSaved = Purchase.AddNew_MasterPurchase(userID, pOnt, status, branchNo, Store_No, suppleyID, categoryID, payType, Purchase_Status_No,
                                               invoiceTax, asCostWithoutTax, byBarcode, invoiceType, IsSales,
                                               trans_No, dtsAllTable.Tables(0), voucherNo, txtNots.Text, CB_CostWithOutTax.Checked, CB_CostWithOutTax.Checked, CDate(mtxtTransDate.Text),
                                               unloack, True, Nothing, Nothing, Nothing, chB_changePrice.Checked)
                                branchNo = Nothing
                            Case 2

                                branchNo = cmbBranches.SelectedValue
                                isSaved = Purchase.AddNew_MasterPurchase(userID, pOnt, status, branchNo, Store_No, suppleyID, categoryID, payType, Purchase_Status_No,
                                               invoiceTax, asCostWithoutTax, byBarcode, invoiceType, IsSales,
                                               trans_No, dtsAllTable.Tables(0), voucherNo, txtNots.Text, CB_CostWithOutTax.Checked, CB_CostWithOutTax.Checked, CDate(mtxtTransDate.Text),
                                               unloack, True, Nothing, Nothing, ReceivedStore, chB_changePrice.Checked)
                                ReceivedStore = Nothing
                                branchNo = Nothing
                            Case 5, 3

                                branchNo = cmbStore.SelectedValue
                                isSaved = Purchase.AddNew_MasterPurchase(userID, pOnt, status, branchNo, Store_No, suppleyID, categoryID, payType, Purchase_Status_No,
                                               invoiceTax, asCostWithoutTax, byBarcode, invoiceType, IsSales,
                                               trans_No, dtsAllTable.Tables(0), voucherNo, txtNots.Text, CB_CostWithOutTax.Checked, CB_CostWithOutTax.Checked, CDate(mtxtTransDate.Text),
                                               unloack, True, Nothing, Nothing, Nothing, chB_changePrice.Checked)
                        End Select

                        If isSaved Then
                            loadFrmPaymentVoucher()
                            Dim detailsText As String = ""
                            Select Case Purchase_Status_No
                                Case 1

                                    ' The serial moves already stored for this number are deleted
                                    ' first. The current serials are then re-added under the same
                                    ' number, using txtTransNo rather than the maximum purchase
                                    ' id.
                                    Dim deletedMoves As Integer = Serial.DeleteSerialMove(txtTransNo.Text)

                                    Dim Ds As New DataSet
                                    Dim trnID As Integer = Purchase.GetMaxPurchasesNo()
                                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                        For j As Integer = 0 To serialArrFinal.Rows.Count - 1
                                            Dim As_Serial As New Serial
                                            As_Serial.Prodect = serialArrFinal.Rows(j)("Prodect").ToString
                                            As_Serial.SerialNumber = serialArrFinal.Rows(j)("SerialNumber").ToString
                                            Dim barcode As String = dtsAllTable.Tables(0).Rows(i)("Barcode").ToString
                                            If barcode = As_Serial.Prodect Then
                                                Serial.AddSerialMove(As_Serial.SerialNumber, "0", txtTransNo.Text, "0", "0", As_Serial.Prodect)
                                            End If
                                        Next
                                    Next
                                    serialArrFinal.Rows.Clear()
                            End Select
                            ' In the edit path, an accounting failure is reported on its own and
                            ' the saved purchase stays as it is.
                            Try
                                TransferToAccount(isSaved, Purchase_Status_No)

                            Catch ex As Exception
                                Dim fs As New frm_Msg(ChangeMessages("UnableToTranferToAccount"), False, 0)
                                fs.ShowDialog()
                            End Try
                        Else

                            Dim fs As New frm_Msg(ChangeMessages("Unabletoaddtothedatabasepleasecheckofficial"), False, 0)
                            fs.ShowDialog()
                            AllowToSaveInvoice = True
                            Exit Sub
                        End If
                    End If

                    'Clear items when add invoice success
                    itemOfGroupPNL.Controls.Clear()

                    Try
                        ' Setting index 0 throws on an empty supplier list, and that error is
                        ' ignored here so the reset can continue.
                        cmbSuppliersNames.SelectedIndex = 0
                    Catch ex As Exception

                    End Try
                    groupItemPNL.Controls.Clear()

                    ' The drawer is handled only when opening is allowed and the pay type is 1.
                    ' OpenCashType 1 does nothing here. OpenCashType 0 launches the opendrw
                    ' program from the RunPahe folder, and a launch failure only shows a message.
                    If AllowOpenCash AndAlso payType = 1 Then
                        If OpenCashType = 1 Then

                        ElseIf OpenCashType = 0 Then

                            Try
                                Process.Start(RunPahe.FullName & "\" & "opendrw")
                            Catch ex As Exception
                                Dim fs As New frm_Msg(ChangeMessages("ProgramopencashUnattachedonversionpleaserefertotheofficial"), False, 0)
                                fs.ShowDialog()

                            End Try

                        End If


                    End If
                    nR_ID = -1


                Else
                    AllowToSaveInvoice = True
                    Exit Sub
                End If

                ' This point is reached only after a successful save, so the flag is released
                ' before the shared reset code runs.
                AllowToSaveInvoice = True

            End If

            ' Runs also when there was nothing to save. It marks the held invoice as released and
            ' deletes its held lines.
            If HoldNumber > 0 Then
                ' The hold number is copied onto oHold_Table before its status update, because
                ' Update_Status_PurchaseHoldTable takes no arguments.
                oHold_Table.hHold_Number = HoldNumber
                oHold_Table.hHold_Status = False
                oHold_Table.Update_Status_PurchaseHoldTable()
                Hold_Table.deletePurchaseSlaveHold(HoldNumber)
            End If

            ' -1 marks that no row and no held invoice are selected any more.
            nR_ID = -1
            HoldNumber = -1
            txtTransNo.Enabled = True
            txtTransNo.Text = ""
            tbSupplierInvoiceNumber.Text = ""
            txtNots.Text = ""
            ' MoneyRequiredRet is called after the transaction number and note fields are cleared
            ' and before the price-type reset below.
            MoneyRequiredRet()
            bCloseTheInvoiceAutomaticForTableReservation = False
            cmbTypePrice.SelectedIndex = 0
            ' A price type other than 1 is switched back to type 1 with supplier type 0. The item
            ' panel and the supplier combo are then rebuilt for that type.
            If typePrice <> 1 Then
                typePrice = 1
                SuppType = 0
                CreateItemOfGroupAndAddToPanel()
                cmbSuppliersNames.DataSource = Supplier.GetAll_SupplierInformations(SuppType).Tables(0)
                cmbSuppliersNames.DisplayMember = "Sup_Name"
                cmbSuppliersNames.ValueMember = "Sup_ID"
            End If

            cmbTypePrice.Visible = False
            Panel7.Visible = False
            btn_HideItems.Visible = False

            ' The next number is max + 1. For example, 40 gives 41, which meets the new-invoice
            ' test on the next click.
            txtTransNo.Text = Val(Purchase.GetMaxPurchaseNo) + 1
            txtTransNo.Select()
        Catch ex As Exception
            AllowToSaveInvoice = True
            Dim fs As New frm_Msg(ChangeMessages("Unabletoaddtothedatabasepleasecheckofficial"), False, 0)
            fs.ShowDialog()
        End Try
        ' Runs whether or not the block above ended in a caught exception.
        If Not TimerIsDoneG Then

            CreateGroupAndAddToPanel()
        End If
        ' isAllowToClearGV and the change-price box are reset whatever happened above, including
        ' after a caught exception.
        isAllowToClearGV = False
        chB_changePrice.Checked = False
    End Sub


End Class
