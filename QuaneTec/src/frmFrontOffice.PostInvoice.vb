' Resets the front-office sale screen and finishes the side work after an invoice is saved or
' edited. ProceduresPostAddingTheNewInvoice handles a new invoice in this order: it clears the
' vehicle fields, stores pending card-integration rows, links flagged serial numbers, releases the
' held table or reservation, and may open the cash drawer. It then either starts BackgroundWorker1
' or queues the invoice number in NotPrintedInvoice. PostInvoiceUpdateProcedures does similar
' cleanup for an edited invoice, prints through PrintTheLastInvoice itself and resets nR_ID to -1.
' Both depend on form-level state such as oInvoice, nR_ID, dsInformastionserial2 and dtsAllTable
' being filled before they are called.
Imports System.IO
Imports System.Data.SqlClient
Imports POSBuissnes
Imports System.Drawing.Printing

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form


    '/////////////Point/////////


    Private Sub ProceduresPostAddingTheNewInvoice()
        ' Runs first so the vehicle fields are cleared before anything else; it does nothing
        ' unless bSysIsAutoRepair is set.
        IsSystemAutoRepair()


        ' Integration rows are saved under oInvoice.iInv_No, so oInvoice must already carry the
        ' saved invoice's number when this runs.
        DealingWithMasterInvoiceIntegration()
        BlackCounter = 0

        'اضافة الارقام التسلسلية
        Try

            ' Flagged rows are linked to Invoice.MaxInvoice(CompID, LocalBranchNo), the highest
            ' invoice number for this company and branch, so the new invoice must be that highest
            ' one; MaxInvoice is called twice per row. Any exception here is swallowed and also
            ' skips the scale reset below.
            If dsInformastionserial2.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To dsInformastionserial2.Tables(0).Rows.Count - 1
                    If dsInformastionserial2.Tables(0).Rows(i)("Tran") = True Then
                        Serial.AddSerialInvoice(dsInformastionserial2.Tables(0).Rows(i)("SerialNumberID"), Invoice.MaxInvoice(CompID, LocalBranchNo), dsInformastionserial2.Tables(0).Rows(i)("ProdactID"))
                        Serial.AddSerialMove(dsInformastionserial2.Tables(0).Rows(i)("SerialNumberID"), Invoice.MaxInvoice(CompID, LocalBranchNo), 0, "0", "0", dsInformastionserial2.Tables(0).Rows(i)("ProdactID"))
                    End If
                Next

            End If
            ' Cleaning happens only after every flagged row has been written; an exception in the
            ' loop skips it.
            POSBuissnes.clsShared.DataTableCleaning(dsInformastionserial2.Tables(0))

            TxtScale.Text = "0.00"
            TxtScale.ForeColor = Color.Black
            ScaleWeight = 0.0

        Catch ex As Exception

        End Try


        ' nR_ID other than -1 means the sale came from a held table. Outside split/merge the hold
        ' is released through DeleteHold; otherwise only hHold_Number is set to -1.
        If nR_ID <> -1 And IsSplitAndMarge = False Then
            DeleteHold(oInvoice)
        Else
            oHold_Table.hHold_Number = -1
        End If
        ' In the time-counted restaurant mode with a table, the reservation row fills the report's
        ' customer, table number and name, then the reservation is reset with zeros and empty
        ' strings. dt1.Rows(0) requires the lookup to return at least one row.
        If TypeOfSystemIsRestaurant = WithTimeCounter AndAlso nR_ID <> -1 Then
            Dim dt1 As DataTable = ReservationTables.Get_ReservationTableInformation(nR_ID)

            PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime(dt1.Rows(0)("C_Name"), dt1.Rows(0)("R_TableNumber"), dt1.Rows(0)("R_Name"),
                                                                                nR_ID)

            ReservationTables.Update_ReservationTableData(nR_ID, 0, 0, "", "")
            ' A port-connected table with a non-null close code gets that code sent through
            ' OpenAndClosePort; its result does not change the flow.
            If dt1.Rows(0)("R_IsConnectedToPort") = True Then
                If Not dt1.Rows(0)("R_CodeCloseTable").Equals(DBNull.Value) Then
                    If Not ReservationTables.OpenAndClosePort(dt1.Rows(0)("R_CodeCloseTable")) Then
                    End If
                End If
            End If
        Else
            ' Without a time-counted table, the first table of dtsAllTable is disposed and the
            ' report parameters are blanked with -1 as the table id.
            dtsAllTable.Tables(0).Dispose()
            PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime("", "", "", -1)
        End If

        ProductNameOutlimitOfRequest = ""
        btn_Alart.Visible = False

        DealingWithOpenCash()


        If ActiveSalesPoints Then
            PrintCrystalReport.CustCard = CustomerCardNo
            PrintCrystalReport.CustNo = cmdCustumerName.SelectedValue
        End If


        ' This invoice's point, number and PremiumTotal are copied into the X fields so they stay
        ' available after the form fields are reset.
        Xipoint_No = oInvoice.ipoint_No
        XiInv_No = oInvoice.iInv_No
        XInvoiceTotal = PremiumTotal

        ' And binds tighter than Or, so the second clause is contained in the first. Example:
        ' nR_ID = 5 and PrintHoldBuissnes = True set CloseTable whatever IsSplitAndMarge is.
        If ((nR_ID <> -1) And (PrintHoldBuissnes)) Or IsSplitAndMarge = True And nR_ID <> -1 And PrintHoldBuissnes Then
            CloseTable = True
        End If


        ' When the worker is idle it is started and the price, card, point, tax and card-number
        ' fields are reset. When it is busy those resets are skipped and the invoice number is
        ' queued instead.
        If Me.BackgroundWorker1.IsBusy <> True Then
            ' Start the asynchronous operation.
            BackgroundWorker1.RunWorkerAsync()

            cmbTypePrice.SelectedIndex = 0
            TypePrice = 1
            CardType = ""
            CustomerCardNo = ""
            CustomerPointCount = 0.0
            CustomerPointPayed = 0.0
            ReturnPointValue = 0.0
            TAXNEEW = 0.0
            dTaxValue = 0.0
            CCardNumber = ""
            nCVV2 = ""
        Else
            ' The number goes into the first slot still holding -1. Example: slots {7, -1, -1, -1}
            ' put XiInv_No at index 1. If all four slots are taken, the number is not stored.
            For Mx As Integer = 0 To 3
                If NotPrintedInvoice(Mx) = -1 Then
                    NotPrintedInvoice(Mx) = XiInv_No
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns the ordering panel and tax display to their new-order state. The change and
    ''' last-invoice labels are hidden while TableNRIDBlack holds a table id and shown when it is
    ''' -1.
    ''' </summary>
    Private Sub ClearCache()
        TableNoFromRetrieve = 0
        itemOfGroupPNL.Controls.Clear()
        If TableNRIDBlack <> -1 Then
            lbl_ChangeValue.Visible = False
            lbl_Change.Visible = False
            lbl_LastInvoiceValue.Visible = False
        Else
            lbl_ChangeValue.Visible = True
            lbl_Change.Visible = True
            lbl_LastInvoiceValue.Visible = True
        End If

        btn_SplitTables.Visible = False
        hVisitorNo = -1
        btn_PrintProfoma.Visible = False
        RequestId = False
        TotalPriceWithoutTax = 0
        lbl_totalETB.Text = 0
        lbl_ETB.Text = 0
        _IdTransaction = -1
        DtTax.Rows.Clear()
        ' The tax total colour comes from setting 74, converted with CInt into an ARGB integer.
        lbl_TaxTotal.ForeColor = System.Drawing.Color.FromArgb(CInt(arrSetting(74).ToString))
        TaxTotalClick = False

    End Sub

    ''' <summary>
    ''' Decides whether a payment should open the drawer. Types 1 and 2 always qualify. Type 8
    ''' qualifies only when its split rows include PaymentType '2' with a non-zero total. Example: a
    ''' type 8 payment with a '2' row of 50 gives 50, so the drawer opens.
    ''' </summary>
    Private Sub DealingWithOpenCash()
        Dim openCashBasedOnAlphabetValue As Decimal = 0
        If oInvoice.ipayment_type_No = 8 Then
            Try
                Dim CashAccountNumber = oInvoice.ODTPaymentType.Compute("Sum(PayValue)", "PaymentType='2'")
                ' Compute returns DBNull when no row matches, which leaves the value at 0; a
                ' failing Compute also leaves 0.
                If Not IsDBNull(CashAccountNumber) Then
                    openCashBasedOnAlphabetValue = Convert.ToDecimal(CashAccountNumber)

                End If
            Catch ex As Exception

            End Try
        End If
        If AllowOpenCash And (oInvoice.ipayment_type_No = 1 Or oInvoice.ipayment_type_No = 2 Or openCashBasedOnAlphabetValue <> 0) Then
            ' OpenCashType 1 opens the drawer through the named printer, and 0 runs the opendrw
            ' program from RunPahe. Any other value opens nothing.
            If OpenCashType = 1 Then
                OpenCashDrawer.OpenCashDrawerFunction(CashPriterName)
            ElseIf OpenCashType = 0 Then
                Try
                    CheckOpenDrawer()
                    System.Diagnostics.Process.Start(RunPahe.FullName & "\opendrw")
                Catch ex As Exception
                    ShowMessage("SoftwareOpenCashNotAttachWithFilesProgramPleaseCallTechnicalSupport")
                End Try
            End If

        End If

    End Sub


    ''' <summary>
    ''' Clears the odometer fields, the panel background, the customer prompt and the car number,
    ''' only in auto-repair mode.
    ''' </summary>
    Private Sub IsSystemAutoRepair()
        If bSysIsAutoRepair Then
            tbCurrentOdometer.Text = 0
            tbLastOdometer.Text = 0
            tbTraveledDistance.Text = 0

            itemOfGroupPNL.BackgroundImage = Nothing

            If bSysIsAutoRepair Then
                cmdCustumerName.Text = SharedFunction.ChangeMessages("PleaseSelectCustomer")
                sCustomerCarNumber = ""
                tbLastOdometer.Text = 0
                tbCurrentOdometer.Text = 0
                tbTraveledDistance.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the new-invoice path, this removes the table and its temp orders directly with False
    ''' as the last argument. It opens the drawer whenever AllowOpenCash is set, whatever the
    ''' payment type, and prints synchronously.
    ''' </summary>
    Private Sub PostInvoiceUpdateProcedures()
        itemOfGroupPNL.Controls.Clear()
        DtUpdate.Clear()
        lbl_ChangeValue.Visible = True
        lbl_Change.Visible = True
        lbl_LastInvoiceValue.Visible = True
        btn_SplitTables.Visible = False
        btn_PrintProfoma.Visible = False
        changeValQty = False

        If bSysIsAutoRepair Then
            tbCurrentOdometer.Text = 0
            tbLastOdometer.Text = 0
            tbTraveledDistance.Text = 0

            itemOfGroupPNL.BackgroundImage = Nothing

            If bSysIsAutoRepair Then
                cmdCustumerName.Text = SharedFunction.ChangeMessages("PleaseSelectCustomer")
                sCustomerCarNumber = ""
                tbLastOdometer.Text = 0
                tbCurrentOdometer.Text = 0
                tbTraveledDistance.Text = 0
            End If
        End If
        'الارقام التسلسلية
        Try

            ' Same serial linking as for a new invoice: each row with Tran set is tied to the
            ' current highest invoice number, and errors are swallowed.
            If dsInformastionserial2.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To dsInformastionserial2.Tables(0).Rows.Count - 1
                    If dsInformastionserial2.Tables(0).Rows(i)("Tran") = True Then
                        Serial.AddSerialInvoice(dsInformastionserial2.Tables(0).Rows(i)("SerialNumberID"), Invoice.MaxInvoice(CompID, LocalBranchNo), dsInformastionserial2.Tables(0).Rows(i)("ProdactID"))
                        Serial.AddSerialMove(dsInformastionserial2.Tables(0).Rows(i)("SerialNumberID"), Invoice.MaxInvoice(CompID, LocalBranchNo), 0, "0", "0", dsInformastionserial2.Tables(0).Rows(i)("ProdactID"))
                    End If
                Next

            End If
            POSBuissnes.clsShared.DataTableCleaning(dsInformastionserial2.Tables(0))

        Catch ex As Exception

        End Try

        ' The table is removed only when the invoice came from a table (nR_ID not -1).
        If nR_ID <> -1 Then
            oInvoice.DeleteTable(nR_ID, LocalBranchNo, CompID, False)
            oInvoice.DeleteTempTableOrders(nR_ID)
        End If


        If TypeOfSystemIsRestaurant = WithTimeCounter AndAlso nR_ID <> -1 Then
            Dim dt1 As DataTable = ReservationTables.Get_ReservationTableInformation(nR_ID)

            PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime(dt1.Rows(0)("C_Name"), dt1.Rows(0)("R_TableNumber"), dt1.Rows(0)("R_Name"), nR_ID)

            ReservationTables.Update_ReservationTableData(nR_ID, 0, 0, "", "")
            If dt1.Rows(0)("R_IsConnectedToPort") = True Then
                If Not dt1.Rows(0)("R_CodeCloseTable").Equals(DBNull.Value) Then
                    If Not ReservationTables.OpenAndClosePort(dt1.Rows(0)("R_CodeCloseTable")) Then
                    End If
                End If
            End If
        Else
            dtsAllTable.Tables(0).Dispose()
            PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime("", "", "", -1)
        End If
        ProductNameOutlimitOfRequest = ""
        btn_Alart.Visible = False

        If AllowOpenCash Then
            If OpenCashType = 1 Then
                OpenCashDrawer.OpenCashDrawerFunction(CashPriterName)
            ElseIf OpenCashType = 0 Then
                Try
                    CheckOpenDrawer()
                    System.Diagnostics.Process.Start(RunPahe.FullName & "\opendrw")
                Catch ex As Exception
                    ShowMessage("SoftwareOpenCashNotAttachWithFilesProgramPleaseCallTechnicalSupport")
                End Try
            End If

        End If

        If ActiveSalesPoints Then
            PrintCrystalReport.CustCard = CustomerCardNo
            PrintCrystalReport.CustNo = cmdCustumerName.SelectedValue
        End If


        ' nR_ID and CloseTable are passed to the print call before they are reset below, so this
        ' order must stay.
        PrintTheLastInvoice(nR_ID, CloseTable, oInvoice.ipoint_No, oInvoice.iInv_No, PremiumTotal)
        nR_ID = -1

        cmbTypePrice.SelectedIndex = 0
        TypePrice = 1
        CloseTable = False
        CardType = ""
        CustomerCardNo = ""
        CustomerPointCount = 0.0
        CustomerPointPayed = 0.0
        ReturnPointValue = 0.0

    End Sub

    ''' <summary>
    ''' Only for SalePriceType 1. P_Cost is grossed up by the row's Tax fraction. If the taxed sale
    ''' price falls below that cost, the cost is reloaded from the product lookup and grossed up
    ''' again. Example: P_Cost 10 and Tax 0.15 give 11.5; SalePrice 9 taxed is 10.35, which is below
    ''' 11.5, so the cost is reloaded.
    ''' </summary>
    Private Sub DealingWithSalesWithTax()
        If SalePriceType = 1 Then
            For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                dtsAllTable.Tables(0).Rows(i)("P_Cost") = dtsAllTable.Tables(0).Rows(i)("P_Cost") * (1 + dtsAllTable.Tables(0).Rows(i)("Tax"))
                ' A failure on one row is swallowed, so the remaining rows are still processed.
                Try
                    If (dtsAllTable.Tables(0).Rows(i)("SalePrice") * (1 + dtsAllTable.Tables(0).Rows(i)("Tax")) < dtsAllTable.Tables(0).Rows(i)("P_Cost")) Then
                        Dim dt As New DataTable
                        dt = Product.dtGetProductBarcodeByID22(dtsAllTable.Tables(0).Rows(i)("P_ID"), CompID, LocalBranchNo)
                        dtsAllTable.Tables(0).Rows(i)("P_Cost") = dt.Rows(0)("P_Cost") * (1 + dtsAllTable.Tables(0).Rows(i)("Tax"))
                    End If
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same cost gross-up and reload as the taxed version, but it runs regardless of SalePriceType
    ''' and writes any row error to debug output.
    ''' </summary>
    Private Sub DealingWithSalesWithoutTax()
        For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
            dtsAllTable.Tables(0).Rows(i)("P_Cost") = dtsAllTable.Tables(0).Rows(i)("P_Cost") * (1 + dtsAllTable.Tables(0).Rows(i)("Tax"))
            Try
                If (dtsAllTable.Tables(0).Rows(i)("SalePrice") * (1 + dtsAllTable.Tables(0).Rows(i)("Tax")) < dtsAllTable.Tables(0).Rows(i)("P_Cost")) Then
                    Dim dt As New DataTable
                    dt = Product.dtGetProductBarcodeByID22(dtsAllTable.Tables(0).Rows(i)("P_ID"), CompID, LocalBranchNo)
                    dtsAllTable.Tables(0).Rows(i)("P_Cost") = dt.Rows(0)("P_Cost") * (1 + dtsAllTable.Tables(0).Rows(i)("Tax"))
                End If
            Catch ex As Exception
                Diagnostics.Debug.Print(ex.Message)
            End Try
        Next
    End Sub


    ''' <summary>
    ''' Runs only when CardSetting is not empty. Each pending row is stored against this invoice,
    ''' point and branch, and each save's result replaces the previous one in
    ''' taskCompletedSuccessfully. The temp rows are deleted only after every save and the optional
    ''' report succeed.
    ''' </summary>
    Private Sub DealingWithMasterInvoiceIntegration()
        If CardSetting <> "" Then
            Dim taskCompletedSuccessfully As Boolean = True
            Try

                ' LineNo records how far the step got so that WriteError below can report it.
                PrintCrystalReport.LineNo = 6910
                Dim TempMasterIntegraion As New DataTable
                TempMasterIntegraion = MassIntegration.GetAllTempIntegration()
                If TempMasterIntegraion.Rows.Count <> 0 Then
                    PrintCrystalReport.LineNo = 6915
                    For i = 0 To TempMasterIntegraion.Rows.Count - 1
                        taskCompletedSuccessfully = MassIntegration.SaveMasterInvoiceIntegration(oInvoice.iInv_No, TempMasterIntegraion.Rows(i)("Reference_Id"), TempMasterIntegraion.Rows(i)("Signature"), TempMasterIntegraion.Rows(i)("CardType"), TempMasterIntegraion.Rows(i)("EntryType"), TempMasterIntegraion.Rows(i)("ExpirationDate"), TempMasterIntegraion.Rows(i)("ClientName"), TempMasterIntegraion.Rows(i)("Inv_NoIntegration"), TempMasterIntegraion.Rows(i)("ResponseCode"), TempMasterIntegraion.Rows(i)("message"), TempMasterIntegraion.Rows(i)("PaymentType"), TempMasterIntegraion.Rows(i)("TransactionType"), TempMasterIntegraion.Rows(i)("TotalAmount"), TempMasterIntegraion.Rows(i)("Amount"), TempMasterIntegraion.Rows(i)("TipAmount"), TempMasterIntegraion.Rows(i)("TaxAmount"), TempMasterIntegraion.Rows(i)("Fee"), TempMasterIntegraion.Rows(i)("TransDateTime"), TempMasterIntegraion.Rows(i)("TVR"), TempMasterIntegraion.Rows(i)("TSI"), TempMasterIntegraion.Rows(i)("ARC"), stPoint.pointNo, stCompInfo.branchId, TempMasterIntegraion.Rows(i)("Balance"), TempMasterIntegraion.Rows(i)("BatchNum"), TempMasterIntegraion.Rows(i)("ID"))
                    Next

                    If PrintReportIntegration = True And Bypass = False Then
                        PrintIntegrationReport(oInvoice.iInv_No)
                    End If
                    MassIntegration.DeleteTempIntegration()
                End If
            Catch ex As Exception
                ' On failure the user sees a dialog, the error is logged with the recorded LineNo,
                ' and the temp rows stay in place.
                Dim MSGError = New frm_Msg(SharedFunction.ChangeMessages("NoAddIntegrationNotcompleted"), False, 0)
                MSGError.ShowDialog()
                PrintCrystalReport.WriteError(ex.Message, PrintCrystalReport.LineNo, "MassIntegration", oInvoice.iInv_No)
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Adjusts the customer's point balance for a returned amount. For a non-cash return by a
    ''' customer other than 1, points = value / PointValue − (value − TotalTax) × CurancyPointCount,
    ''' applied only when the value is positive. Example: 115, PointValue 0.5, TotalTax 15 and
    ''' CurancyPointCount 0.1 give 230 − 10 = 220.
    ''' </summary>
    Private Function ReturnProductByPoints(ReturnValueWithTax As Double, PointCardNo As String)
        Dim TaskCompletedSuccessfully As Boolean = True

        Dim PoinCount As Decimal = 0
        If Not ReturnCashType And (cmdCustumerName.SelectedValue <> 1) Then
            PoinCount = ReturnValueWithTax / Val(PointValue) - ((ReturnValueWithTax - TotalTax) * Val(CurancyPointCount))
            If Val(ReturnValueWithTax) > 0 Then
                TaskCompletedSuccessfully = POSBuissnes.Invoice.UpdateCustomerPoints_PointsBack(PointCardNo, PoinCount)
            End If
        Else
            ' Otherwise the earned points are taken back as a negative amount and always applied.
            ' Example: (115 − 15) × 0.1 × −1 = −10.
            PoinCount = (ReturnValueWithTax - TotalTax) * Val(CurancyPointCount) * -1
            TaskCompletedSuccessfully = POSBuissnes.Invoice.UpdateCustomerPoints_PointsBack(PointCardNo, PoinCount)
        End If
        If Not TaskCompletedSuccessfully Then
            ShowMessage("Faildupdatedcustomerspoints")
        End If
    End Function


    ''' <summary>
    ''' The oInvoice parameter shadows the form's field. The table and its temp orders are removed
    ''' first, then the hold record is reset to no visitor, no proforma, customer 1 and the current
    ''' user.
    ''' </summary>
    Private Sub DeleteHold(ByVal oInvoice As POSBuissnes.Invoice)

        oInvoice.DeleteTable(nR_ID, LocalBranchNo, CompID, CallChBox.Checked)
        oInvoice.DeleteTempTableOrders(nR_ID)

        oHold_Table.hVisitorNo = -1
        oHold_Table.btnPrintProfoma = 0
        oHold_Table.Cust_CarNumber = DBNull.Value.ToString
        oHold_Table.CustomerID = 1
        oHold_Table.UserID = My.Settings.UserId

        ' CallChBox decides which status update runs; the unchecked path also passes BlackStart.
        If CallChBox.Checked = True Then
            oHold_Table.Update_Status_DTable()
        Else
            oHold_Table.UserID = My.Settings.UserId
            oHold_Table.Update_Status_HoldTable(CompID, LocalBranchNo, BlackStart)
        End If
    End Sub

    ''' <summary>
    ''' Clicking the menu returns focus to the barcode box so the next scan lands there.
    ''' </summary>
    Private Sub mnsCash_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnsCash.ItemClicked
        tbBarCode.Focus()
    End Sub

    Private Sub TableLayoutPanel1_Click(sender As Object, e As EventArgs) Handles TableLayoutPanel1.Click
        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' The discount button calls DiscountItems with 0 and True.
    ''' </summary>
    Private Sub ntnDiscount_Click(sender As Object, e As EventArgs) Handles btn_Discount.Click
        DiscountItems(0, True)
    End Sub

End Class
