' Parks the purchase invoice being entered into a hold table, or brings a held invoice back when
' the line grid is empty, all from one button. Holding saves the grid lines from dtsAllTable and
' the header fields through Hold_Table, then empties the lines and resets the header to defaults.
' Retrieval reads the held header into the controls and rebuilds each line's cost, discount and
' tax values. The shared nR_ID and HoldNumber fields carry the hold table number between the two
' modes, so a retrieved invoice is held again under the same number without a prompt.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports POSDataAccess.SQLHelper
Imports POSBuissnes
Imports System.Management
Imports QuaneTec.CLS
Imports Accounts
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports CrystalDecisions.Shared


Partial Public Class Frm_PurchaseGalvazo
    Inherits Form

    ''' <summary>
    ''' One handler for both directions: with lines in GV_InformationOFOrders it holds the invoice,
    ''' and with an empty grid it retrieves one, so the same button alternates as the user works.
    ''' </summary>
    Private Sub btnHold_Click(sender As Object, e As EventArgs) Handles btn_Hold.Click
        lblChange.Visible = False
        lblChangeValue.Visible = False

        ' The grid row count alone picks the mode; no separate hold or retrieve state is kept.
        If GV_InformationOFOrders.Rows.Count > 0 Then


            Using frm = New frm_HoldTablesInsert(False, False, 0)

                frm.bIsPurchaseHold = True

                ' After a retrieval nR_ID still holds that table number, so the invoice goes back
                ' under it without a prompt; otherwise the user picks a table in the dialog.
                If nR_ID <> -1 Then
                    frm.nTableNumber = nR_ID
                Else
                    frm.ShowDialog()
                    nR_ID = frm.nTableNumber

                End If
                ' A table number of -1 means no table was chosen; then nothing is saved and the
                ' lines and header stay as they are.
                If frm.nTableNumber <> -1 Then
                    HoldNumber = frm.nTableNumber
                    ' The lines are written to the hold slave table before the next line clears
                    ' them, so swapping these two steps would save an empty invoice.
                    Hold_Table.AddNew_PurchaseSlaveTable(dtsAllTable.Tables(0), frm.nTableNumber)

                    dtsAllTable.Tables(0).Rows.Clear()
                    ' The header goes with the same table number, and the transaction number is
                    ' parsed with Val, so non-numeric text becomes 0.
                    Hold_Table.UpdateStatus_PurchaseHoldTableWithMaster(True, frm.nTableNumber, Val(txtTransNo.Text), cmbInvoiceTax.SelectedIndex,
                                                                        CB_CostWithOutTax.Checked, cmbSuppliersNames.SelectedValue, cmbStore.SelectedValue, tbSupplierInvoiceNumber.Text, cmbPayType.SelectedIndex,
                                                                        CDate(mtxtTransDate.Text), cmbTransType.SelectedIndex, cmbBranches.SelectedValue, txtNots.Text, Num_DayCount.Value)
                    ' Extra purchase costs are saved only when dtOutPurchase exists, and only from
                    ' its first row, keyed by the transaction number.
                    If Not IsNothing(dtOutPurchase) Then
                        OutPurchase.Insert(Val(txtTransNo.Text), dtOutPurchase.Rows(0)("Shipping"), dtOutPurchase.Rows(0)("Insurance"), dtOutPurchase.Rows(0)("Customsfees"),
                                           dtOutPurchase.Rows(0)("Clearance"), dtOutPurchase.Rows(0)("Transportation"), dtOutPurchase.Rows(0)("Workers"), dtOutPurchase.Rows(0)("Tax"), dtOutPurchase.Rows(0)("Storage"))
                    End If
                    ' Resets the header to the defaults used for a fresh invoice: invoice tax
                    ' index 1 with the cost-without-tax box hidden, pay type index 1, and the
                    ' first supplier, store, type and branch.
                    cmbInvoiceTax.SelectedIndex = 1
                    Num_DayCount.Value = 1
                    dtp_DateDayCount.Text = ""
                    CB_CostWithOutTax.Checked = False
                    CB_CostWithOutTax.Visible = False
                    cmbSuppliersNames.SelectedIndex = 0
                    tbSupplierInvoiceNumber.Text = ""
                    mtxtTransDate.Text = Date.Now.ToShortDateString
                    cmbStore.SelectedIndex = 0
                    cmbPayType.SelectedIndex = 1
                    cmbTransType.SelectedIndex = 0
                    cmbBranches.SelectedIndex = 0
                    txtNots.Text = ""
                    dtInformation.Rows.Clear()
                    MoneyRequiredRet()

                End If
                frm.Dispose()
            End Using
            ' Cleared after every hold attempt, so the next hold prompts for a table again.
            nR_ID = -1
        Else

            Using frm = New frm_HoldTablesRetrieval(False)

                frm.bIsPurchaseHold = True

                frm.ShowDialog()

                ' Any error while loading the header is swallowed, and the code still goes on to
                ' load the held lines below.
                Try
                    Dim dtM As DataTable = Hold_Table.GetMasterPurchaseH(frm.nTableNumber)
                    If dtM.Rows.Count > 0 Then

                        mtxtTransDate.Text = CDate(dtM(0).Item("MasterDate")).ToShortDateString
                        CB_CostWithOutTax.Checked = CBool(dtM(0).Item("MasterwithTax"))
                        cmbSuppliersNames.SelectedValue = CInt(dtM(0).Item("MasterSuplierNo"))

                        ' A stored pay value of 0 selects index 0; any other value selects index
                        ' 1.
                        cmbPayType.SelectedIndex = CInt(IIf(CInt(dtM(0).Item("MasterPay")) = 0, 0, 1))
                        cmbStore.SelectedValue = CInt(dtM(0).Item("MasterStoreNo"))

                        ' The branch is not read straight from the header; the stored branch
                        ' number is looked up as a store ID and that store's BranchNo is selected.
                        ' The received-store list is then refilled for that store and branch.
                        cmbBranches.SelectedValue = Store.GetStoreInformations_ByID(CType(dtM(0).Item("MasterBranchNo"), Int32)).Tables(0).Rows(0).Item("BranchNo").ToString
                        cmdReceivedStore.DataSource = Store.SelectAllStoreFromBranch(CInt(cmbStore.SelectedValue), CInt(cmbBranches.SelectedValue))
                        If InterfaceArabic = InterfaceLanguage Then
                            cmdReceivedStore.DisplayMember = "Store_AName"
                        Else
                            cmdReceivedStore.DisplayMember = "Store_EName"
                        End If
                        cmdReceivedStore.ValueMember = "Store_ID"

                        cmbTransType.SelectedIndex = CInt(dtM(0).Item("MasterTransType"))
                        tbSupplierInvoiceNumber.Text = CStr(dtM(0).Item("MasterInvoiceNo"))
                        txtNots.Text = CStr(dtM(0).Item("MasterNote"))

                        cmbInvoiceTax.SelectedIndex = CInt(dtM(0).Item("MasterTax"))
                        ' The cost-without-tax option appears only when invoice tax index 0 is
                        ' selected, matching how the hold path hides it.
                        If cmbInvoiceTax.SelectedIndex = 0 Then
                            CB_CostWithOutTax.Visible = True
                        Else
                            CB_CostWithOutTax.Visible = False

                        End If

                        Num_DayCount.Value = CInt(dtM(0).Item("MasterDayCount"))

                        lblChange.Visible = False
                        lblChangeValue.Visible = False
                        flag = 2
                        ' Transaction type 7 gives group 0 and skips serials; any other type loads
                        ' serial numbers for the current transaction number into serialArrFinal.
                        Dim grpM = IIf(CInt(dtM(0).Item("MasterTransType")) = 7, 0, 1)

                        If grpM = 1 Then
                            Dim DtSerialNumber As New DataTable

                            DtSerialNumber = Serial.EditSerial(CInt(txtTransNo.Text)).Tables(0)
                            For i = 0 To DtSerialNumber.Rows.Count - 1
                                serialArrFinal.Rows.Add(DtSerialNumber.Rows(i).Item("Prodact"), DtSerialNumber.Rows(i).Item("SerialNumberID"))
                            Next
                        End If
                    Else
                        ' With no held header, the number is checked against the next free
                        ' purchase number: if the highest is 41, anything but 42 shows the
                        ' message. The header is cleared either way.
                        If CDbl(txtTransNo.Text) <> (Val(Purchase.GetMaxPurchaseNo()) + 1.0) Then
                            If InterfaceLanguage = InterfaceArabic Then
                                Dim f = New frm_Msg("رقم الحركة غير مدخل", False, 0)
                                f.ShowDialog()
                            Else
                                Dim f = New frm_Msg("Transactions Number Not Correct", False, 0)
                                f.ShowDialog()
                            End If
                        End If
                        ClearMaster()
                    End If
                Catch ex As Exception

                End Try
                ' Lines are loaded only when a table was chosen, and the shared fields and
                ' Print_Hold all take its number.
                If frm.nTableNumber <> -1 Then
                    Dim Invo As New Invoice
                    Dim Table_No = frm.nTableNumber
                    Invo.iTable_No = Table_No
                    nR_ID = frm.nTableNumber
                    HoldNumber = frm.nTableNumber


                    Print_Hold = nR_ID
                    Dim DtSlaveTable As New DataTable

                    ' CInt of a Boolean gives -1 for True and 0 for False, so those are the values
                    ' passed for the cost-without-tax setting.
                    DtSlaveTable = Hold_Table.Get_PurchaseSlaveTable(frm.nTableNumber, CInt(CB_CostWithOutTax.Checked))
                    Dim dRow As DataRow
                    For i = 0 To DtSlaveTable.Rows.Count - 1
                        dRow = dtsAllTable.Tables(0).NewRow
                        ProductPrice = Val(DtSlaveTable(i).Item("Sell_Price"))
                        DiscounPerc = Val(DtSlaveTable(i).Item("Discount_Per"))
                        ServicePerc = CDbl(DtSlaveTable(i).Item("Service_Per"))
                        ' TaxPerc is zeroed and then replaced by the line's stored rate, so a rate
                        ' from an earlier line is never kept.
                        TaxPerc = 0
                        lblTaxValue.Text = "0"
                        TaxPerc = CDbl(DtSlaveTable(i).Item("Tax_Per"))

                        dRow("ItemName") = DtSlaveTable(i).Item("Products_Desc")
                        dRow("Discount") = DiscounPerc
                        sItemName = CStr(dRow("ItemName"))
                        dRow("Unit_No") = DtSlaveTable(i).Item("Unit_Price")
                        dRow("Tax") = TaxPerc
                        dRow("Services") = ServicePerc

                        dRow("ServicesV") = ServiceValue * DtSlaveTable(i).Item("Qty")

                        dRow("Barcode") = DtSlaveTable(i).Item("Item_Barcode")
                        dRow("Quantity") = DtSlaveTable(i).Item("Qty")


                        ' Index 1 is the no-tax case: TaxV is 0, and with cost 100, quantity 2 and
                        ' discount 10, DiscountV is 20 and TotalPrice is 180 plus ServiceValue.
                        If cmbInvoiceTax.SelectedIndex = 1 Then
                            If DtSlaveTable(i).Item("Item_Cost").Equals(DBNull.Value) Then
                                dRow("P_Cost") = 0
                            Else
                                dRow("P_Cost") = DtSlaveTable(i).Item("Item_Cost")
                            End If

                            dRow("TaxV") = 0

                            dRow("DiscountV") = DtSlaveTable(i).Item("Item_Cost") * Val(DtSlaveTable(i).Item("Qty")) * Val(DiscounPerc / 100.0)
                            dRow("TotalPrice") = (DtSlaveTable(i).Item("Item_Cost") * Val(DtSlaveTable(i).Item("Qty"))) + ServiceValue - dRow("DiscountV")
                        Else
                            ' Costs here already include tax, so tax is taken out of the net: with
                            ' 100 x 2, 10% discount and 14% tax, net 180 gives TaxV 180 - 180/1.14
                            ' = 22.11, and TotalPrice stays 180.
                            If CB_CostWithOutTax.Checked Then
                                If DtSlaveTable(i).Item("Item_Cost").Equals(DBNull.Value) Then
                                    dRow("P_Cost") = 0
                                Else
                                    dRow("P_Cost") = DtSlaveTable(i).Item("Item_Cost")
                                End If
                                dRow("DiscountV") = DtSlaveTable(i).Item("Item_Cost") * Val(DtSlaveTable(i).Item("Qty")) * Val(DiscounPerc / 100.0)
                                dRow("TaxV") = Val((Val(DtSlaveTable(i).Item("Item_Cost")) * Val(DtSlaveTable(i).Item("Qty"))) - Val(dRow("DiscountV")) - (((Val(DtSlaveTable(i).Item("Item_Cost")) * Val(DtSlaveTable(i).Item("Qty"))) - Val(dRow("DiscountV"))) / (TaxPerc / 100.0 + 1.0)))
                                dRow("TotalPrice") = DtSlaveTable(i).Item("Item_Cost") * Val(DtSlaveTable(i).Item("Qty")) - dRow("DiscountV")
                            Else

                                If DtSlaveTable(i).Item("Item_Cost").Equals(DBNull.Value) Then
                                    dRow("P_Cost") = 0
                                Else
                                    dRow("P_Cost") = DtSlaveTable(i).Item("Item_Cost")
                                End If
                                ' Costs here exclude tax, so tax is added on top: the same 180 net
                                ' at 14% gives TaxV 25.2, and TotalPrice is 205.2 plus
                                ' ServiceValue.
                                Dim P_Cost As Double = Val(DtSlaveTable(i).Item("Item_Cost") * Val(DtSlaveTable(i).Item("Qty")) * Val(DiscounPerc / 100.0))
                                dRow("TaxV") = Val(((Val(DtSlaveTable(i).Item("Item_Cost")) * Val(DtSlaveTable(i).Item("Qty"))) - Val(P_Cost)) * ((TaxPerc / 100.0) + 1) - ((Val(DtSlaveTable(i).Item("Item_Cost")) * Val(DtSlaveTable(i).Item("Qty")) - Val(P_Cost))))
                                dRow("DiscountV") = DtSlaveTable(i).Item("Item_Cost") * Val(DtSlaveTable(i).Item("Qty")) * Val(DiscounPerc / 100.0)

                                dRow("TotalPrice") = (DtSlaveTable(i).Item("Item_Cost") * dRow("Quantity")) + ServiceValue - dRow("DiscountV") + dRow("TaxV")
                            End If

                        End If

                        ' Null stock, cost and old quantity values from the hold table become 0,
                        ' so the arithmetic on these columns later has numbers.
                        If DtSlaveTable(i).Item("P_Current_Qnty").Equals(DBNull.Value) Then dRow("P_Current_Qnty") = 0 Else dRow("P_Current_Qnty") = DtSlaveTable(i).Item("P_Current_Qnty")
                        If DtSlaveTable(i).Item("P_Cost").Equals(DBNull.Value) Then dRow("P_CostNew") = 0 Else dRow("P_CostNew") = DtSlaveTable(i).Item("Item_Cost")
                        If DtSlaveTable(i).Item("OldQty").Equals(DBNull.Value) Then dRow("OldQty") = 0 Else dRow("OldQty") = DtSlaveTable(i).Item("OldQty")


                        ' When costs exclude tax, the unit price gets the tax added: price 50 with
                        ' no discount or service at 14% gives 57; otherwise it stays 50.
                        If CB_CostWithOutTax.Checked Then
                            dRow("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue) * (TaxPerc / 100.0 + 1)
                            dRow("SalePrice") = DtSlaveTable(i).Item("Item_Cost")
                        Else
                            dRow("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue)
                            dRow("SalePrice") = DtSlaveTable(i).Item("Item_Cost")
                        End If

                        ' The discount cap for the line is its price times its quantity, e.g. 50 x
                        ' 3 = 150.
                        dMaxDiscountForSelectedItem = ProductPrice * dRow("Quantity")

                        dRow("P_ID") = DtSlaveTable(i).Item("Item_Barcode")
                        dRow("G_ID") = DtSlaveTable(i).Item("Sub_Cat_ID")
                        dRow("Price_Type") = 1
                        dRow("NumberOfPrint") = 0
                        dRow("QtyInHold") = DtSlaveTable(i).Item("Qty")
                        dRow("OldHoldNumber") = DtSlaveTable(i).Item("Qty")
                        dRow("ItemSalePrice") = DtSlaveTable(i).Item("P_Price1")
                        ' The product tax is held as a fraction and shown as a percent, so 0.14
                        ' becomes 14.
                        dRow("ItemTaxPer") = DtSlaveTable(i).Item("P_Tax") * 100

                        ' A missing expiry or bonus value only skips these two columns. An empty
                        ' expiry becomes the blank date-mask text, so the masked column still
                        ' shows its slashes.
                        Try
                            dRow("ExpairyDate") = IIf(DtSlaveTable(i).Item("ExpiryDate").ToString = "", "   /   /", DtSlaveTable(i).Item("ExpiryDate").ToString)
                            dRow("Bouns") = DtSlaveTable(i).Item("Bouns")
                        Catch ex As Exception

                        End Try

                        If GV_InformationOFOrders.Rows.Count > 0 Then
                            ' IndexRow continues from the newest row, which sits at the top, plus
                            ' one. The first line gets 1.
                            dRow("IndexRow") = dtsAllTable.Tables(0).Rows(0)("IndexRow") + 1
                        Else
                            dRow("IndexRow") = 1
                        End If

                        ' Each line goes in at position 0, so the grid shows the held lines in
                        ' reverse order, newest first.
                        dtsAllTable.Tables(0).Rows.InsertAt(dRow, 0)

                    Next
                    MoneyRequiredRet()
                    DtSlaveTable.Dispose()
                    dtsAllTable.Tables(0).Dispose()
                    ' The top line is selected and focus moves to the barcode box, so scanning can
                    ' continue at once.
                    If GV_InformationOFOrders.Rows.Count > 0 Then
                        GV_InformationOFOrders.Rows(0).Selected = True
                    End If
                    tbBarCode.Focus()

                End If

                frm.Dispose()
            End Using

        End If

        ' Runs after either mode, so the flavour name is cleared and MoneyRequiredRet runs again
        ' whether the invoice was held or retrieved.
        ComboNameForFlaver = ""

        MoneyRequiredRet()

    End Sub

End Class
