' Handles parking and restoring a purchase order, adding a supplier from the supplier combo,
' searching for items by name, opening the day's purchases behind an optional password, and
' summing the non-combo part of the order. The current order lives in dtsAllTable.Tables(0) and
' shows in nformationOFOrdersGV. btnHold either saves those rows under a hold number and clears
' them, or loads a held order back into them, depending on whether the grid has rows. Each change
' that affects money is followed by MoneyRequired, and almost every handler ends by returning
' focus to tbBarCode so scanning can go on at once.
Imports POSBuissnes

Partial Public Class frmPurchase
    Inherits Form

#Region "Variable"
#End Region

    ''' <summary>
    ''' Selection changes in the customer list only send the cursor back to the barcode box.
    ''' </summary>
    Private Sub lstCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        tbBarCode.Focus()
    End Sub
    Private Sub lstCustomer_DisplayMemberChanged(ByVal sender As Object, ByVal e As EventArgs)
        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' Works as a toggle: with rows in the grid it parks the order, and with an empty grid it
    ''' offers held orders to restore.
    ''' </summary>
    Private Sub btnHold_Click(sender As Object, e As EventArgs) Handles btnHold.Click
        lblChange.Visible = False
        lblChangeValue.Visible = False
        If nformationOFOrdersGV.Rows.Count > 0 Then
            Using f As New frm_HoldTablesInsert(False, False, 0)
                f.bIsPurchaseHold = True
                f.ShowDialog()
                ' A table number of -1 means no hold table was chosen, so nothing is saved or
                ' cleared.
                If f.nTableNumber <> -1 Then
                    nR_ID = f.nTableNumber
                    HoldNumber = f.nTableNumber
                    Dim dt As Object = dtsAllTable.Tables(0)
                    ' The rows are stored under the chosen number before the table is cleared,
                    ' otherwise the held order would be empty; the hold is then marked as in use
                    ' with status True.
                    Hold_Table.AddNew_PurchaseSlaveTable(dt, f.nTableNumber)
                    dtsAllTable.Tables(0).Rows.Clear()
                    Hold_Table.Update_Status_PurchaseSlaveTable(True, f.nTableNumber)
                    ' The working id is reset after parking so the next order does not carry the
                    ' hold number.
                    nR_ID = -1
                    dtInformation.Rows.Clear()
                    MoneyRequired()
                End If
                f.Dispose()
            End Using
        Else
            Using f As New frm_HoldTablesRetrieval(False)
                f.bIsPurchaseHold = True
                f.ShowDialog()
                If f.nTableNumber <> -1 Then
                    Dim Inv As New Invoice
                    Inv.iTable_No = f.nTableNumber
                    nR_ID = f.nTableNumber
                    HoldNumber = f.nTableNumber
                    Dim DT As New DataTable
                    ' Held lines come back priced by the current SalePriceType.
                    DT = Hold_Table.Get_PurchaseSlaveTable(f.nTableNumber, SalePriceType)
                    Dim R As DataRow

                    For i = 0 To DT.Rows.Count - 1

                        R = dtsAllTable.Tables(0).NewRow
                        ' Val turns a non-numeric price or discount into 0 instead of failing.
                        ProductPrice = Val(DT(i).Item("Sell_Price"))
                        DiscounPerc = Val(DT(i).Item("Discount_Per"))
                        ServicePerc = DT(i).Item("Service_Per")
                        TaxPerc = DT(i).Item("Tax_Per")
                        R.Item("ItemName") = DT(i).Item("Ptoducts_Desc")
                        R.Item("Discount") = DiscounPerc
                        sItemName = R.Item("ItemName")
                        R.Item("Unit_No") = DT(i).Item("Unit_Price")
                        R.Item("SalePrice") = ProductPrice
                        R.Item("Tax") = TaxPerc
                        R.Item("Services") = ServicePerc
                        ' The per-unit discount, tax and service values are taken from the form's
                        ' current DiscounValue, TaxValue and ServiceValue and scaled by the held
                        ' quantity; the loop itself sets only the percentages.
                        R.Item("DiscountV") = DiscounValue * DT(i).Item("Qty")
                        R.Item("TaxV") = TaxValue * DT(i).Item("Qty")
                        R.Item("ServicesV") = ServiceValue * DT(i).Item("Qty")
                        R.Item("Barcode") = DT(i).Item("Item_Barcode")
                        R.Item("Quantity") = DT(i).Item("Qty")
                        ' A held line with no stored cost gets a cost of 0.
                        If DT(i).Item("Item_Cost").Equals(DBNull.Value) Then
                            R.Item("P_Cost") = 0
                        Else
                            R.Item("P_Cost") = DT(i).Item("Item_Cost")
                        End If
                        ' Tax is not part of the line total. For example price 10, discount 1,
                        ' service 0.5 and quantity 3 give (10 - 1 + 0.5) × 3 = 28.5, and
                        ' UnitPriceWithTDS is 9.5.
                        R.Item("TotalPrice") = (ProductPrice - DiscounValue + ServiceValue) * R.Item("Quantity")

                        R.Item("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                        ' Overwritten on each pass, so after the loop it holds price × quantity of
                        ' the last line restored, which sits at the top.
                        dMaxDiscountForSelectedItem = ProductPrice * R.Item("Quantity")

                        R.Item("P_ID") = DT(i).Item("Item_ID")
                        R.Item("G_ID") = DT(i).Item("Sub_Cat_ID")
                        R.Item("Price_Type") = DT(i).Item("Price_Type")
                        R.Item("NumberOfPrint") = DT(i).Item("NumberOfPrint")
                        ' Records the quantity as it was in the hold, alongside the editable
                        ' Quantity.
                        R.Item("QtyInHold") = R.Item("Quantity")
                        R.Item("OldHoldNumber") = DT(i).Item("OldHoldNumber")
                        R.Item("isFamilyCombo") = DT(i).Item("isFamilyCombo")
                        R.Item("ItemSalePrice") = DT(i).Item("P_Price1")
                        ' The stored tax fraction is turned into a percentage, so 0.15 becomes 15.
                        R.Item("ItemTaxPer") = DT(i).Item("P_Tax") * 100
                        ' Numbering continues from the top row's IndexRow while the grid shows
                        ' rows, and starts again at 1 when it is empty.
                        If nformationOFOrdersGV.Rows.Count > 0 Then
                            ' This reads the newest row, which InsertAt below keeps at position 0.
                            R.Item("IndexRow") = dtsAllTable.Tables(0).Rows(0).Item("IndexRow") + 1
                        Else
                            R.Item("IndexRow") = 1
                        End If
                        ' Inserting at 0 puts each restored line at the top, so the last held line
                        ' ends up first.
                        dtsAllTable.Tables(0).Rows.InsertAt(R, 0)
                    Next i
                    ' Status False releases the hold once its lines are back on screen.
                    Hold_Table.Update_Status_PurchaseSlaveTable(False, f.nTableNumber)
                    MoneyRequired()
                    DT.Dispose()
                    dtsAllTable.Tables(0).Dispose()

                    ' Selects the top row, which is the line inserted last.
                    nformationOFOrdersGV.Rows(0).Selected = True
                End If
                f.Dispose()
            End Using
        End If
        ' Runs on both paths, including a cancelled dialog, so totals and focus are always
        ' refreshed.
        ComboNameForFlaver = ""
        MoneyRequired()
        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' Focusing on every repaint pulls the cursor back to the barcode box whenever the form
    ''' redraws.
    ''' </summary>
    Private Sub frmFrontOffice_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        tbBarCode.Focus()


    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbSuppliersNames.KeyUp

        Dim Msg As String
        Dim Titel As String

        ' Reacts only to Enter (key code 13).
        If e.KeyCode = 13 Then

            ' SelectedIndex -1 means the typed text matches no supplier in the list, so the user
            ' is asked whether to add one.
            If cmbSuppliersNames.SelectedIndex = -1 Then

                If InterfaceLanguage = InterfaceArabic Then
                    Msg = "اسم الزبون غير مخزن قاعدة البيانات هل تريد اضافته"
                    Titel = "فواتير المشتريات"
                Else
                    Msg = "Customer's name does not store the database you want to add"
                    Titel = "Purchases Invoice"
                End If

                If DialogResult.Yes = MessageBox.Show(Msg, Titel, MessageBoxButtons.YesNo) Then
                    Using frm As New frm_PurchasesSupplier(cmbTypePrice.SelectedValue)
                        frm.CloseWhenSave = True
                        frm.ShowDialog()
                        If frm.isDoneAndSave Then
                            ' The list is reloaded from the database for SuppType so the new
                            ' supplier is in it before SelectedValue, matched against Sup_ID,
                            ' picks it.
                            cmbSuppliersNames.DataSource = Supplier.GetAll_SupplierInformations(SuppType).Tables(0)
                            cmbSuppliersNames.DisplayMember = "Sup_Name"
                            cmbSuppliersNames.ValueMember = "Sup_ID"
                            If frm.isDoneAndSave Then
                                cmbSuppliersNames.SelectedValue = frm.ReturnSupplierID
                            End If
                            cmbSuppliersNames.SelectedValue = frm.ReturnSupplierID
                            ' Calls the selection handler directly so the rest of the form follows
                            ' the new supplier.
                            cmdCustumerName_SelectedValueChanged(sender, e)
                        End If
                        frm.Dispose()
                    End Using
                    MoneyRequired()
                    tbBarCode.Focus()
                    ' Returns early because focus and totals are already handled on this path.
                    Return
                Else
                    ' Declining falls back to the first supplier in the list.
                    cmbSuppliersNames.SelectedIndex = 0
                End If
            End If
            tbBarCode.Focus()

        End If
    End Sub

    Private Sub btnUserInformation_Click(sender As Object, e As EventArgs) Handles btnSearchAboutItemByName.Click


        ' On confirmation the chosen barcode is put into tbBarCode first, because
        ' AddProductToGVByBarcode reads it from there.
        Using frm As New frm_SearchAboutItemByPartOfName("", False, 1)
            frm.ShowDialog()
            If frm.isDoneAndSave Then
                tbBarCode.Text = frm.sBarcode
                AddProductToGVByBarcode(False)
            End If
            frm.Dispose()
        End Using
        tbBarCode.Focus()
    End Sub
    ''' <summary>
    ''' Same add-supplier flow as pressing Enter on an unknown name, but without the question.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Using frm As New frm_PurchasesSupplier(cmbTypePrice.SelectedValue)
            frm.CloseWhenSave = True
            frm.ShowDialog()
            If frm.isDoneAndSave Then
                cmbSuppliersNames.DataSource = Supplier.GetAll_SupplierInformations(SuppType).Tables(0)
                cmbSuppliersNames.DisplayMember = "Sup_Name"
                cmbSuppliersNames.ValueMember = "Sup_ID"

                If frm.isDoneAndSave Then
                    cmbSuppliersNames.SelectedValue = frm.ReturnSupplierID
                End If
                cmbSuppliersNames.SelectedValue = frm.ReturnSupplierID
                cmdCustumerName_SelectedValueChanged(sender, e)

            End If
            frm.Dispose()
        End Using
        tbBarCode.Focus()

        tbBarCode.Focus()
    End Sub
    ''' <summary>
    ''' Looks up the POS number for the current company and local branch and passes it, with R_ID,
    ''' CloseTable and dTotalPrice, to the report printer; the other arguments are fixed.
    ''' </summary>
    Public Sub PrintTheLastInvoice(ByVal R_ID, ByVal CloseTable)
        Dim PosNo As Integer
        PosNo = Rest.GetPosNo(variables.CompID, variables.LocalBranchNo)
        PrintCrystalReport.PrintTheLastInvoiceBySetting(OrderNumberingMethode, True, PosNo, True, R_ID, CloseTable, False, False, dTotalPrice, False, "", 0, -1)
        tbBarCode.Focus()
    End Sub
    Private Sub btnPrintLastInvoice_Click(sender As Object, e As EventArgs) Handles btnPrintLastInvoice.Click

        ' An empty PrintInvoice value for the cashier means no password is set, so the day's
        ' purchases open at once.
        If dtCashier.Rows(0).Item("PrintInvoice").ToString.Trim = "" Then
            Dim frm As New frm_AllPurchasesOfTheCurrentDay
            frm.ShowDialog()
            frm.Dispose()
        Else
            Using frm As New frm_Password(False)
                frm.ShowDialog()
                Dim Password As String = frm.returnVlue.ToString
                ' A returned value of 0 skips both branches, so nothing opens and no warning is
                ' shown.
                If Password <> 0 Then
                    If Password = dtCashier.Rows(0).Item("PrintInvoice") Then
                        Dim frm2 As New frm_AllPurchasesOfTheCurrentDay
                        frm2.ShowDialog()
                        frm2.Dispose()
                    Else
                        ' A wrong password plays a sound, beeps three times and shows a message in
                        ' the interface language.
                        PlayAudioMethod("IncorrectPassword.wav")
                        Console.Beep()
                        Console.Beep()
                        Console.Beep()
                        If InterfaceLanguage = InterfaceArabic Then
                            MsgBox("رقم الباسورد المدخل غير صحيح الرجاء اعادة ادخال الرقم", MsgBoxStyle.Information, "فواتير المشتريات")
                        Else
                            MsgBox("Incorrect password   , please try again !!    ", MsgBoxStyle.Information, "Purchases Invoice")
                        End If
                    End If
                End If
                frm.Dispose()
            End Using
        End If
        tbBarCode.Focus()
    End Sub
    ''' <summary>
    ''' Adds SalePrice × Quantity for every row whose ItemName does not start with "*C", "D*" or
    ''' "DA_"; rows named "Rice" 5 × 2, "*C Meal" 20 × 1 and "DA_x" 3 × 1 give 10.
    ''' </summary>
    Public Sub FindTotalPriceItemOfNonComboForTheDiscount()
        ' With no rows the total is reset to 0.
        dTotalPriceItemOfNonCombo = 0
        If dtsAllTable.Tables(0).Rows.Count > 0 Then

            For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                If Not dtsAllTable.Tables(0).Rows.Item(i)("ItemName").ToString.StartsWith("*C") AndAlso Not dtsAllTable.Tables(0).Rows.Item(i)("ItemName").ToString.StartsWith("D*") Then

                    If Not dtsAllTable.Tables(0).Rows.Item(i)("ItemName").ToString.StartsWith("DA_") Then
                        dTotalPriceItemOfNonCombo += dtsAllTable.Tables(0).Rows.Item(i)("SalePrice") * dtsAllTable.Tables(0).Rows.Item(i)("Quantity")
                    End If
                End If
            Next i
        End If
        ' Focus returns to the barcode box even though this routine only computes a total.
        tbBarCode.Focus()

    End Sub
End Class
