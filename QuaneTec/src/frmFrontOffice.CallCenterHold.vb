' Loads a held delivery order into the order grid or stores the grid's lines as a held order,
' depending on whether the grid already has rows. When the grid is empty, a retrieval dialog picks
' a hold number, its stored lines are copied into dtsAllTable.Tables(0), and each line's service,
' tax and offer totals are recomputed from the service button's colour. When the grid has lines,
' they are written out through Invoice.AddNew_SlaveDTable, then printed or trimmed, the hold
' status is updated, customer and order state is reset, and the order screens are notified. Both
' paths share form fields such as nR_ID, HoldNumber, CloseTable and InvoiceHold, and they finish
' with a common reset of the customer combo, item panel and focus.
Imports System.Data
Imports System.Data.SqlClient
Imports POSBuissnes
Imports System.Windows.Forms
Imports System.Management
Imports System.Net.Http
Imports Newtonsoft.Json
Imports QuariLia


Partial Public Class frmFrontOffice

#Region "Call Center Hold"
    ''' <summary>
    ''' Takes no parameters and returns nothing. Every input is read from form fields and controls,
    ''' and every result is written back to them, so the branch combo, CallCenter and the grid must
    ''' be set before it is called.
    ''' </summary>
    Private Sub CallCenterHold()
        Try
            ' These controls are hidden on both paths. Only the retrieval path turns split and
            ' proforma back on, and only once a table has actually been chosen.
            lbl_LastInvoiceValue.Visible = False
            lbl_Change.Visible = False
            lbl_ChangeValue.Visible = False
            btn_SplitTables.Visible = False
            btn_PrintProfoma.Visible = False

            ' The grid row count is the only switch: an empty grid means retrieve a hold, and any
            ' rows mean save the current lines as a hold.
            If Not nformationOFOrdersGV.Rows.Count > 0 Then
                ' The branch passed to the dialog is the local branch when CallCenter is "0",
                ' otherwise the branch combo's selected value.
                Using f As New frm_DTablesRetrieval(True, If(CallCenter = "0", variables.LocalBranchNo, cmd_Branch.SelectedValue))
                    f.ShowDialog()
                    ' A table number of -1 means the dialog returned no table. Nothing is loaded
                    ' in that case, but the CloseTable and InvoiceHold settings after f.Dispose
                    ' still run.
                    If Not f.nTableNumber = -1 Then
                        btn_SplitTables.Visible = True
                        btn_PrintProfoma.Visible = dtCashier.Rows(0)("AllowPrintProforma")
                        Dim InvoiceHold As New Invoice
                        InvoiceHold.iTable_No = f.nTableNumber
                        ' Keeping the number in nR_ID lets the next save reuse it without showing
                        ' the insert dialog, because the save path skips the dialog whenever nR_ID
                        ' is not -1.
                        nR_ID = f.nTableNumber

                        HoldNumber = f.nTableNumber

                        ' iTable_No must be assigned before this read, because it is the only
                        ' value set on the Invoice object used to fetch the stored lines.
                        Dim dthold As DataTable = InvoiceHold.Get_DSlaveTable()
                        ' In call-center mode the branch comes from the first stored line, and
                        ' LoadFormCallCenter runs only after that branch has been selected.
                        If dthold.Rows.Count <> 0 And CallCenter = 1 Then
                            cmd_Branch.SelectedValue = dthold.Rows(0)("BranchID")
                            LoadFormCallCenter()
                        End If
                        For i = 0 To dthold.Rows.Count - 1
                            Dim drow As DataRow = dtsAllTable.Tables(0).NewRow
                            ' Lines with zero quantity are skipped entirely, so they never reach
                            ' the grid table and none of their header values are copied.
                            If dthold(i)("Qty") <> 0 Then
                                ' Phone, address, date, issuer, note and connection fields are
                                ' overwritten on every kept line, so the values left behind are
                                ' those of the last non-zero line.
                                Cphone = dthold(i)("Phone1")
                                Cphone = dthold(i)("Phone1")
                                Cphone2 = dthold(i)("Phone2")
                                Dadress = dthold(i)("Cadress")
                                Ddate = dthold(i)("Ddate")
                                Dtime = dthold(i)("Dtime")
                                Dinssuer = dthold(i)("Dinssu")
                                Dnote = dthold(i)("Dnote")
                                IPAdress = dthold(i)("IPAdress")
                                DBName = dthold(i)("DBName")
                                ProductPrice = Val(dthold(i)("Sell_Price"))
                                DiscounPerc = Val(dthold(i)("Discount_Per"))
                                ServicePerc = dthold(i)("Service_Per")
                                TaxPerc = dthold(i)("Tax_Per")
                                drow("ItemName") = dthold(i)("Ptoducts_Desc")
                                drow("Discount") = DiscounPerc
                                sItemName = drow("ItemName")
                                drow("Unit_No") = dthold(i)("Unit_Price")
                                drow("SalePrice") = ProductPrice
                                drow("Tax") = TaxPerc
                                drow("Services") = ServicePerc
                                ' Example for the tax-exclusive branch: Sell_Price 10, Tax_Per
                                ' 0.14, Qty 2, Discount_Per 0.1 gives 10 × 1.14 × 2 × 0.1 = 2.28.
                                ' The other branch uses the form's DiscounValue as it stands when
                                ' this runs.
                                If CompanyIncludeTax Then
                                    drow("DiscountV") = DiscounValue * dthold(i)("Qty")
                                Else
                                    drow("DiscountV") = dthold(i)("Sell_Price") * (dthold(i)("Tax_Per") + 1) * dthold(i)("Qty") * dthold(i)("Discount_Per")
                                End If
                                ' ServiceValue, TaxValue and DiscounValue are form fields read as
                                ' they are. These per-line figures are provisional, because the
                                ' loops after the read overwrite ServicesV, TaxV, TotalPrice and
                                ' UnitPriceWithTDS.
                                drow("ServicesV") = ServiceValue * dthold(i)("Qty")
                                drow("Barcode") = dthold(i)("Item_Barcode")
                                drow("Quantity") = dthold(i)("Qty")
                                ' When Item_Cost is null, P_Cost becomes 0 and EBT is left unset.
                                ' Otherwise both values are copied.
                                If dthold(i)("Item_Cost").Equals(DBNull.Value) Then
                                    drow("P_Cost") = 0
                                Else
                                    drow("P_Cost") = dthold(i)("Item_Cost")
                                    drow("EBT") = dthold(i)("EBT")
                                End If

                                ' With IsReplacePrice set, tax is left out of the total. Example:
                                ' ProductPrice 10, DiscounValue 1, ServiceValue 0, Qty 2 gives a
                                ' total of 18. Without the flag and with TaxValue 1.4, the total
                                ' is (10 + 1.4 − 1) × 2 = 20.8.
                                If IsReplacePrice Then
                                    drow("TaxV") = 0
                                    drow("TotalPrice") = (ProductPrice - DiscounValue + ServiceValue) * drow("Quantity")
                                    drow("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                                Else
                                    drow("TaxV") = TaxValue * dthold(i)("Qty")
                                    drow("TotalPrice") = (ProductPrice + TaxValue - DiscounValue + ServiceValue) * drow("Quantity")
                                    drow("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                                End If

                                ' After the loop, dTotalPrice and dMaxDiscountForSelectedItem hold
                                ' the figures of the last inserted line only.
                                dTotalPrice = drow("TotalPrice")
                                dMaxDiscountForSelectedItem = ProductPrice * drow("Quantity")
                                drow("P_ID") = dthold(i)("Item_ID")
                                drow("G_ID") = dthold(i)("Sub_Cat_ID")
                                drow("Price_Type") = dthold(i)("Price_Type")
                                drow("NumberOfPrint") = dthold(i)("NumberOfPrint")
                                ' QtyInHold records the quantity as it was retrieved. IsReplP1P2
                                ' and OldHoldNumber travel with the line for later saves.
                                drow("QtyInHold") = drow("Quantity")
                                drow("IsReplP1P2") = IsReplacePrice
                                drow("OldHoldNumber") = dthold(i)("OldHoldNumber")
                                IsLocalOrder = dthold(i)("IsLocalOrder")
                                Dim TempOffersDt As New DataTable
                                ' Any exception from the offer lookup is swallowed. The line is
                                ' still added, and its OfferQty and OfferPrice may then be unset.
                                Try
                                    TempOffersDt = Offer.SelectOfferForItemNew(dthold(i)("Item_Barcode"), CompID, LocalBranchNo)
                                    If TempOffersDt.Rows.Count > 0 Then
                                        drow("OfferQty") = TempOffersDt.Rows(0)("OfferQty")
                                        drow("OfferPrice") = TempOffersDt.Rows(0)("OfferPrice")
                                    Else
                                        drow("OfferQty") = 0
                                        drow("OfferPrice") = 0
                                    End If
                                Catch ex As Exception
                                End Try
                                drow("isFamilyCombo") = dthold(i)("isFamilyCombo")
                                If nformationOFOrdersGV.Rows.Count > 0 Then
                                    ' Row index continues from the most recently inserted row; the
                                    ' first row of an empty grid gets 1.
                                    drow("IndexRow") = dtsAllTable.Tables(0).Rows(0)("IndexRow") + 1
                                Else
                                    drow("IndexRow") = 1
                                End If
                                If dthold(i)("CustomerName").ToString <> "" Then
                                    cmdCustumerName.Text = dthold(i)("CustomerName")
                                    If cmdCustumerName.SelectedValue >= 1 Then
                                        cmdCustumerName.Enabled = False
                                    Else
                                        cmdCustumerName.Enabled = True
                                    End If
                                End If
                                ' Whatever the branch above decided, the customer combo ends
                                ' disabled while held lines are loaded. The common tail of the
                                ' method enables it again.
                                cmdCustumerName.Enabled = False
                                ' Each line is inserted at position 0, so the newest line is
                                ' always Rows(0). The IndexRow numbering above and the row
                                ' selection below depend on that order.
                                dtsAllTable.Tables(0).Rows.InsertAt(drow, 0)

                            End If

                        Next
                        ' Retrieval sets the hold status to False, while the save path sets it to
                        ' True for the same hold number.
                        oHold_Table.hHold_Number = f.nTableNumber
                        oHold_Table.hHold_Status = False
                        oHold_Table.Update_Status_DTable()
                        ' The first stored line's WithService value becomes the service button
                        ' colour. That colour then chooses the recompute loop below and, on save,
                        ' is turned back into the with-service flag.
                        If dthold(0)("WithService") Then
                            btn_Services.BackColor = Color.White
                        Else
                            btn_Services.BackColor = Color.LightYellow
                        End If

                        ' Without service, Services and ServicesV are zeroed. Offer bundles are
                        ' split out: Qty is the number of whole bundles and RestQty is the
                        ' remainder priced normally. Example: Quantity 7, OfferQty 3, OfferPrice
                        ' 25, SalePrice 10, Tax 0.14 gives Qty 2, RestQty 1 and a total of 25 × 2
                        ' + 10 × 1.14 = 61.4.
                        If btn_Services.BackColor <> Color.White Then
                            For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                Dim Qty As Double
                                Dim RestQty As Double
                                Qty = If(Val(dtsAllTable.Tables(0).Rows(i)("OfferQty")) = 0, 0, Fix(Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) / Val(dtsAllTable.Tables(0).Rows(i)("OfferQty"))))
                                RestQty = Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) - ((Qty) * Val(dtsAllTable.Tables(0).Rows(i)("OfferQty")))
                                dtsAllTable.Tables(0).Rows(i)("ServicesV") = 0
                                dtsAllTable.Tables(0).Rows(i)("Services") = 0
                                ' For a tax-free customer the (Tax + 1) factor is left out of both
                                ' the unit price and the total. Offer bundles never carry tax or
                                ' service factors in either case.
                                If Not ifCustumerIsTaxFree Then
                                    dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i)("Tax")) + 1)
                                    dtsAllTable.Tables(0).Rows(i)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i)("OfferPrice")) * Qty + Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * RestQty * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i)("Tax")) + 1)
                                Else
                                    dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1)
                                    dtsAllTable.Tables(0).Rows(i)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i)("OfferPrice")) * Qty + Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * RestQty * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1)
                                End If
                                ' TaxV is taken on the full Quantity at SalePrice, ignoring the
                                ' offer split. Example: 10 × 7 × 0.14 = 9.8.
                                dtsAllTable.Tables(0).Rows(i)("TaxV") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i)("Tax"))
                            Next
                        Else
                            For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                Dim Qty As Double
                                Dim RestQty As Double
                                Qty = If(Val(dtsAllTable.Tables(0).Rows(i)("OfferQty")) = 0, 0, Fix(Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) / Val(dtsAllTable.Tables(0).Rows(i)("OfferQty"))))
                                RestQty = Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) - ((Qty) * Val(dtsAllTable.Tables(0).Rows(i)("OfferQty")))
                                ' The service percentage is looked up again from product data, one
                                ' query per line by barcode, and the value in the first returned
                                ' row is used.
                                dtsAllTable.Tables(0).Rows(i)("Services") = Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i)("Barcode"), CompID, LocalBranchNo).Tables(0).Rows(0)("P_Services")
                                ' Example: SalePrice 10, Quantity 2, Services 0.12 gives 2.4 when
                                ' prices include tax. When they do not and Tax is 0.14, the price
                                ' is first grossed up: 10 × 1.14 × 2 × 0.12 = 2.736.
                                If CompanyIncludeTax Then
                                    dtsAllTable.Tables(0).Rows(i)("ServicesV") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i)("Services"))
                                Else
                                    dtsAllTable.Tables(0).Rows(i)("ServicesV") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Tax")) + 1) * Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i)("Services"))
                                End If
                                If Not ifCustumerIsTaxFree Then
                                    dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i)("Tax")) + 1)
                                    dtsAllTable.Tables(0).Rows(i)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i)("OfferPrice")) * Qty + Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * RestQty * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i)("Tax")) + 1)
                                Else
                                    dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1)
                                    dtsAllTable.Tables(0).Rows(i)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i)("OfferPrice")) * Qty + Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * RestQty * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1)
                                End If
                                ' In this loop tax is charged on the price plus service. Example:
                                ' 10 × 1.12 × 2 × 0.14 = 3.136.
                                dtsAllTable.Tables(0).Rows(i)("TaxV") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i)("Tax"))
                            Next
                        End If
                        ' MoneyRequired runs only after every row has its final figures.
                        MoneyRequired()

                        If bSysIsAutoRepair Then
                            tbCurrentOdometer.Text = 0
                            tbLastOdometer.Text = 0
                            tbTraveledDistance.Text = 0
                            itemOfGroupPNL.BackgroundImage = Nothing
                            cmdCustumerName.Text = SharedFunction.ChangeMessages("Pleaseselectthecustomer")
                            tbLastOdometer.Text = 0
                            tbCurrentOdometer.Text = 0
                            tbTraveledDistance.Text = 0
                            sCustomerCarNumber = ""
                        End If
                        ' Disposing a DataTable does not remove its rows, so the row count check
                        ' just below still sees the loaded lines.
                        dthold.Dispose()
                        dtsAllTable.Tables(0).Dispose()

                        ' Selecting grid row 0 selects the most recently inserted line.
                        If dthold.Rows.Count > 0 Then
                            nformationOFOrdersGV.Rows(0).Selected = True
                        End If
                    End If
                    f.Dispose()
                    ' Inside the retrieval block, InvoiceHold names a local Invoice object. Here
                    ' it refers to the form-level field, which is True only when
                    ' OrderNumberingMethode is 0.
                    If OrderNumberingMethode = 0 Then
                        CloseTable = True
                        InvoiceHold = True
                    Else
                        CloseTable = False
                        InvoiceHold = False
                    End If
                End Using
            Else
                Using f As New frm_DiliveryInsert(True)
                    ' The customer id is captured before any dialog or save step, which can change
                    ' the combo.
                    DTabelCustmerID = cmdCustumerName.SelectedValue
                    Dim MyInvoice As New Invoice
                    Dim iDTableNo As Integer
                    iDTableNo = Invoice.AddNew_DTabel()
                    ' A hold that was retrieved earlier keeps its number and skips the dialog.
                    ' Otherwise the user picks the table number.
                    If nR_ID <> -1 Then
                        f.nTableNumber = nR_ID
                    Else
                        f.ShowDialog()
                    End If
                    ' If the dialog returned -1, nothing is saved or reset here, but the customer
                    ' list reload and the common tail still run.
                    If f.nTableNumber <> -1 Then
                        flag.Text = 1
                        nR_ID = f.nTableNumber
                        MyInvoice.iTable_No = f.nTableNumber
                        HoldNumber = f.nTableNumber
                        ' The with-service flag is derived from the button colour, and the order
                        ' number comes from GetMaxDOrderNo for the nR_ID assigned just above. A
                        ' False result leads to UpdateLocalOrder. A True result updates the
                        ' customer's branch and deletes the call-center phone entry.
                        If Not MyInvoice.AddNew_SlaveDTable(dtsAllTable.Tables(0), cmdCustumerName.Text, IIf(btn_Services.BackColor = Color.White, True, False), Invoice.GetMaxDOrderNo(nR_ID), PhoneNO.Text, PhoneNO.Text, Dadress, Ddate, Date.Now, Dinssuer, Dnote, IPAdress, DBName, DbNameServer, cmdCustumerName.SelectedValue, IsLocalOrder, PhoneNO.Text, CompID, LocalBranchNo, cmd_Branch.SelectedValue) Then
                            Customer.UpdateLocalOrder(f.nTableNumber, cmd_Branch.SelectedValue, CompID)
                        Else
                            Dim result As Boolean = True
                            result = Customer.UpdateCustomerBranchIDCallCenter(cmdCustumerName.SelectedValue, cmd_Branch.SelectedValue, CompID)
                            Customer.DeleteCallCenterPhoneNo(Extension, PhoneNO.Text, StartCallingDate, StartCallingTime)
                        End If
                        ' When printing is skipped, the stored hold is trimmed instead: each grid
                        ' line whose quantity is zero is deleted by barcode under HoldNumber.
                        If PrintHoldBuissnes And Not OrderNumberingMethode Then
                            Call PrintCrystalReport.PrintDCrystalReport(dtsAllTable.Tables(0), f.nTableNumber, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), Invoice.GetMaxDOrderNo(nR_ID), LetterInTheHold, Cphone, Cphone2, Dadress, Ddate, Dtime, Dinssuer, Dnote)
                        Else
                            For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1 'Delete all items have quantity 0
                                If Val(dtsAllTable.Tables(0).Rows(i)("Quantity").ToString) = 0 Then
                                    PrintCrystalReport.DeleteItemFromSlaveTableByHoldNumber(dtsAllTable.Tables(0).Rows(i)("Barcode"), HoldNumber)
                                End If
                            Next
                        End If
                        ' The lines are cleared only after printing or trimming, because both of
                        ' those steps read this table.
                        dtsAllTable.Tables(0).Rows.Clear()
                        oHold_Table.hHold_Number = f.nTableNumber
                        oHold_Table.hHold_Status = True
                        ' A checked CallChBox updates the status only by hold number. Otherwise
                        ' the user id, company, branch and BlackStart are sent with it.
                        If CallChBox.Checked = True Then
                            oHold_Table.Update_Status_DTable()
                        Else
                            oHold_Table.UserID = My.Settings.UserId
                            oHold_Table.Update_Status_HoldTable(CompID, LocalBranchNo, BlackStart)
                        End If
                        ' Setting nR_ID back to -1 makes the next save show the insert dialog
                        ' again.
                        nR_ID = -1
                        CloseTable = False
                        InvoiceHold = False
                        CardType = ""
                        CustomerCardNo = ""
                        CustomerPointCount = 0
                        CustomerPointPayed = 0
                        ReturnPointValue = 0
                        Txt_PhoneNo.Text = ""
                        txt_Addresess.Text = ""
                        dtInformation.Rows.Clear()
                        IsLocalOrder = False
                        If bSysIsAutoRepair = True Then
                            tbCurrentOdometer.Text = 0
                            tbLastOdometer.Text = 0
                            tbTraveledDistance.Text = 0
                            sCustomerCarNumber = ""
                        End If
                        MoneyRequired()
                        dTotalPrice = 0
                        ' With PosFromTxt "1", the screen forms are triggered directly. Otherwise
                        ' Rest.UpdateScreenTransaction receives the screen number. ScreenActive
                        ' must be text that converts to Boolean, such as "True" or a number.
                        If ActiveScreens Then
                            If PosFromTxt = "1" Then
                                For i As Integer = 0 To ScreensDT.Rows.Count - 1
                                    Select Case ScreensDT.Rows(i)("ScreenNo").ToString()
                                        Case 1
                                            ' InvoiceHold was set to False a few lines above, so
                                            ' on this path screen 1 is triggered whenever it is
                                            ' active.
                                            If Not InvoiceHold Then
                                                If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                    ofrmOrderSecreen.btnExecute_Click()
                                                End If
                                            End If
                                        Case 2
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                            End If
                                        Case 3
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                            End If
                                        Case 4
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                ofrmOrderSecreen4.btnExecute_Click()

                                            End If
                                        Case 5
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                ofrmOrderSecreen5.btnExecute_Click()
                                            End If
                                        Case 6
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                ofrmOrderSecreen6.btnExecute_Click()
                                            End If

                                    End Select
                                Next
                            Else
                                For i As Integer = 0 To ScreensDT.Rows.Count - 1
                                    Select Case ScreensDT.Rows(i)("ScreenNo").ToString()
                                        Case 1
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                Call Rest.UpdateScreenTransaction(1)
                                            End If
                                        Case 2
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                Call Rest.UpdateScreenTransaction(2)
                                            End If
                                        Case 3
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                Call Rest.UpdateScreenTransaction(3)
                                            End If
                                        Case 4
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                Call Rest.UpdateScreenTransaction(4)
                                            End If
                                        Case 5
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                Call Rest.UpdateScreenTransaction(5)
                                            End If
                                        Case 6
                                            If ScreensDT.Rows(i)("ScreenActive").ToString() Then
                                                Call Rest.UpdateScreenTransaction(6)
                                            End If

                                    End Select
                                Next
                            End If

                        End If

                    End If
                    f.Dispose()
                    ' The phone text is parked in Tag during the reload and handler rewiring, and
                    ' Tag is cleared at the end of the method.
                    PhoneNO.Tag = PhoneNO.Text
                    If bSysIsAutoRepair Then
                        ' The customer combo is rebound on every save. DisplayMember and
                        ' ValueMember are set after DataSource so the combo shows Cust_Name and
                        ' returns Cust_ID.
                        cmdCustumerName.DataSource = Customer.SelectAll_CustomerInformations_HaveCar(CompID, LocalBranchNo)
                    Else
                        cmdCustumerName.DataSource = Customer.GetAll_CustomerInformations(CompID, LocalBranchNo).Tables(0)
                    End If

                    cmdCustumerName.DisplayMember = "Cust_Name"
                    cmdCustumerName.ValueMember = "Cust_ID"
                    ' Removing the handler before adding it keeps exactly one subscription, so
                    ' repeated saves do not fire cmdCustumerName_SelectedValueChanged several
                    ' times.
                    RemoveHandler cmdCustumerName.SelectedIndexChanged, AddressOf cmdCustumerName_SelectedValueChanged
                    AddHandler cmdCustumerName.SelectedIndexChanged, AddressOf cmdCustumerName_SelectedValueChanged
                    Txt_PhoneNo.Visible = False
                    txt_Addresess.Visible = False
                    RefreshIpAdress()
                    PhoneNO.Text = ""
                End Using
            End If
            ' This common tail runs on both paths, including cancelled dialogs. It re-enables the
            ' customer combo that retrieval disabled and recalculates the money totals.
            cmdCustumerName.Enabled = True
            ComboNameForFlaver = ""
            itemOfGroupPNL.Controls.Clear()
            MoneyRequired()
            ' A checked CallChBox puts the focus on the phone box and refreshes the IP only when
            ' the grid is empty. Otherwise the focus goes to barcode entry.
            If CallChBox.Checked = True Then
                PhoneNO.Focus()
                If nformationOFOrdersGV.Rows.Count = 0 Then
                    RefreshIpAdress()
                End If
            Else
                tbBarCode.Focus()
            End If
            PhoneNO.Tag = ""
        Catch ex As Exception
            ' Any exception is logged under the label "HoledTable" and is not rethrown, so
            ' controls keep whatever state they reached before the failure.
            ErrorCs.Log_Error(Me.Name, "HoledTable", ex, User_ID)
        End Try
    End Sub
#End Region


End Class
