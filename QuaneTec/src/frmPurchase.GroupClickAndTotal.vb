' Event handlers for a purchase form that all work on the order lines in dtsAllTable.Tables(0).
' Group buttons pick which items are listed, and a quantity button raises the quantity on the
' current line. A clear button empties the order, asking for a password once lines were printed or
' a reservation is attached. The total button runs the payment dialog and saves the purchase with
' its voucher type. Clearing and saving both reset nR_ID and HoldNumber to -1, and most handlers
' end by moving focus back to tbBarCode so scanning can continue.
Imports ValroNex
Imports POSBuissnes
Partial Public Class frmPurchase
    Inherits System.Windows.Forms.Form

#Region "DynamicButtonGroup dynamic"
    ''' <summary>
    ''' Holds the group button that was last highlighted, with the font and back colour it had
    ''' before, so the next group click can put them back.
    ''' </summary>
    Private prevGroupButton As Button
    Private prevGroupFont As System.Drawing.Font
    Private prevGroupBackColor As Color
    ''' <summary>
    ''' Highlights the clicked group button and reloads the item panel for that group; the button's
    ''' Name is used as the group ID.
    ''' </summary>
    Private Sub DynamicButtonGroup_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn1 As New Button
        btn1 = sender

        ButtonGroupID = btn1.Name
        ' Only Button controls in the group panel are restyled. Every other button gets the popup
        ' style with text at the bottom, and the clicked one gets the flat style with centred
        ' text.
        For Each ctrl As Control In groupItemPNL.Controls
            If TypeOf ctrl Is Button Then
                If ctrl.Name <> ButtonGroupID Then
                    DirectCast(ctrl, Button).FlatStyle = FlatStyle.Popup
                    DirectCast(ctrl, Button).TextAlign = ContentAlignment.BottomCenter
                    ' A previously clicked group gets back the font and back colour it had before.
                    If ctrl Is prevGroupButton Then
                        ctrl.Font = prevGroupFont
                        ctrl.BackColor = prevGroupBackColor
                        prevGroupButton = Nothing
                    End If
                Else
                    DirectCast(ctrl, Button).TextAlign = ContentAlignment.MiddleCenter
                    DirectCast(ctrl, Button).FlatStyle = FlatStyle.Flat
                End If
            End If

        Next
        ' The original look is saved only when a different button is clicked. Clicking the same
        ' button twice would otherwise save its highlighted font and colour as the one to restore.
        If btn1 IsNot prevGroupButton Then
            prevGroupButton = btn1
            prevGroupFont = btn1.Font
            prevGroupBackColor = btn1.BackColor
        End If
        btn1.Font = New System.Drawing.Font("Aharoni", 9.0!, System.Drawing.FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        ' The highlight colour is read from setting entry 67 as a colour value.
        btn1.BackColor = Color.FromArgb(arrSetting(67).ToString())
        ' nButtonItemID is reset before the item panel for the new group is built.
        nButtonItemID = 0
        CreateItemOfGroupAndAddToPanel()
        ComboNameForFlaver = ""
        tbBarCode.Focus()

    End Sub

    ''' <summary>
    ''' Adds one to the quantity of the line at index nRowCount and recomputes that line's total.
    ''' </summary>
    Private Sub IncreaseTheQuantity_Click(ByVal sender As Object, ByVal e As EventArgs)

        If dtsAllTable.Tables(0).Rows.Count > 0 Then

            ' Column 2 holds the quantity and column 1 the unit price. The quantity is read
            ' as Decimal so a fractional quantity is kept.
            Dim nQuantity As Decimal = dtsAllTable.Tables(0).Rows(nRowCount)(2)
            nQuantity = nQuantity + 1
            dtsAllTable.Tables(0).Rows(nRowCount)(2) = nQuantity
            ' The line total is the new quantity times the unit price, e.g. quantity 2 becomes 3
            ' at a unit price of 1.5, giving 4.5 in column 3.
            dtsAllTable.Tables(0).Rows(nRowCount)(3) = nQuantity * dtsAllTable.Tables(0).Rows(nRowCount)(1)
            MoneyRequired()

        End If
        dtsAllTable.Tables(0).Dispose()
        tbBarCode.Focus()

    End Sub

#End Region

    ''' <summary>
    ''' Clears the whole order, doing nothing unless the order grid has rows.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If nformationOFOrdersGV.Rows.Count > 0 Then

            Dim bIsThereNewItemCompletely As Boolean = True
            ' A non-null NumberOfPrint on any row marks the order as already printed, so it is not
            ' completely new.
            For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                If Not dtsAllTable.Tables(0).Rows(i)("NumberOfPrint").Equals(DBNull.Value) Then
                    bIsThereNewItemCompletely = False
                End If

            Next
            ' A password is needed once any item has been printed or a reservation is attached.
            ' When a reservation is attached but nothing was printed, the confirmation below runs
            ' only after the right password has released the reservation.
            If bIsThereNewItemCompletely = False OrElse nR_ID <> -1 Then

                Using frmP As New frm_Password(False)
                    frmP.ShowDialog()
                    Dim strPasswordInput As String = frmP.returnVlue.ToString()
                    If strPasswordInput = DeleteHoldPassword Or strPasswordInput = DeleteHoldPasswordOfUser Then
                        ' After the password is accepted, printed lines stay with their quantity
                        ' set to 0 and unprinted lines are removed.
                        For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                            If Not dtsAllTable.Tables(0).Rows(i)("NumberOfPrint").Equals(DBNull.Value) Then
                                dtsAllTable.Tables(0).Rows(i)("Quantity") = 0
                            End If

                        Next


                        If dtsAllTable.Tables(0).Rows.Count > 0 Then

                            ' The loop runs from the last row down so that deleting a row does not
                            ' shift the rows still to be checked.
                            For j As Integer = dtsAllTable.Tables(0).Rows.Count - 1 To 0 Step -1
                                If dtsAllTable.Tables(0).Rows(j)("NumberOfPrint").Equals(DBNull.Value) Then
                                    dtsAllTable.Tables(0).Rows(j).Delete()
                                End If
                            Next
                        End If
                        Dim obj As New Invoice
                        ' The report parameters are read from the reservation before
                        ' Update_ReservationTableData resets it. Reversing the two steps would
                        ' print the values after the reset.
                        If TypeOfSystemIsRestaurant = WithTimeCounter AndAlso nR_ID <> -1 Then

                            Dim dtAls_nR_ID As DataTable = ReservationTables.Get_ReservationTableInformation(nR_ID)

                            PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime(dtAls_nR_ID.Rows(0)("C_Name"), dtAls_nR_ID.Rows(0)("R_TableNumber"), dtAls_nR_ID.Rows(0)("R_Name"), nR_ID)

                            ReservationTables.Update_ReservationTableData(nR_ID, 0, False, "", "")
                        End If


                        ' The remaining zero-quantity lines are saved and printed as a hold report
                        ' before the table is emptied. The supplier name goes on the report only
                        ' when the selected supplier value is above 1.
                        obj.AddNew_SlaveTable(dtsAllTable.Tables(0), cmbSuppliersNames.Text, False, 1, LocalBranchNo, CompID, -1)
                        PrintCrystalReport.PrintHoldCrystalReport(dtsAllTable.Tables(0), HoldNumber, IIf(cmbSuppliersNames.SelectedValue > 1, cmbSuppliersNames.Text, ""), 0, LetterInTheHold)

                        dtsAllTable.Tables(0).Rows.Clear()

                        ' Without a time counter, the hold record is marked closed. Otherwise the
                        ' reservation table is checked, and its close code is sent to the port
                        ' when the table is connected to one and has a code.
                        If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                            oHold_Table.hHold_Number = HoldNumber
                            oHold_Table.hHold_Status = False
                            oHold_Table.Update_Status_HoldTable(CompID, LocalBranchNo, BlackStart)

                        Else
                            If nR_ID <> -1 Then
                                dtReservationTableInformation = ReservationTables.Get_ReservationTableInformation(nR_ID)

                                If dtReservationTableInformation.Rows(0)("R_IsConnectedToPort") = True Then

                                    If Not dtReservationTableInformation.Rows(0)("R_CodeCloseTable").Equals(DBNull.Value) Then

                                        ' A failed port call only shows a message; the reservation
                                        ' is still reset below.
                                        If Not ReservationTables.OpenAndClosePort(dtReservationTableInformation.Rows(0)("R_CodeCloseTable")) Then

                                            If InterfaceLanguage = InterfaceArabic Then
                                                MsgBox("خطاء اتصال في البورد  COM1 عند اغلاق الطاولة", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "فاتورة المبيعات")
                                            Else
                                                MsgBox("On close Ttable error connict to com1", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Purchases Invoice")
                                            End If

                                        End If
                                    End If

                                End If


                            End If

                            ReservationTables.Update_ReservationTableData(nR_ID, 0, False, "", "")

                            ' The table is read only above, for a selected table.
                            If dtReservationTableInformation IsNot Nothing Then dtReservationTableInformation.Dispose()

                        End If
                        ' Once the order is cleared, HoldNumber and nR_ID go back to -1 and the
                        ' alert button is hidden.
                        MoneyRequired()
                        HoldNumber = -1
                        nR_ID = -1
                        btnAlart.Visible = False
                    Else
                        ' A returned entry equal to 0 gives no warning. Any other wrong entry
                        ' plays a sound, beeps three times and shows a message.
                        If Not strPasswordInput = 0 Then
                            PlayAudioMethod("IncorrectPassword.wav")
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                            If InterfaceLanguage = InterfaceArabic Then
                                MsgBox("رقم الباسورد المدخل غير صحيح الرجاء اعادة ادخال الرقم", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "فاتورة المبيعات")
                            Else
                                MsgBox("Incorrect password   , please try again !!    ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Purchases Invoice")
                            End If
                        End If

                    End If
                    frmP.Dispose()
                End Using
            End If


            ' The plain confirmation path resets the running total and rebuilds the item panel
            ' before emptying the table.
            If (bIsThereNewItemCompletely = True AndAlso nR_ID = -1) Then

                If MessageBox.Show(IIf(InterfaceLanguage = InterfaceEnglish, "Are you sure you want to delete all items?", "هل انت متاكد من حذف جميع المواد المدرجة ؟"), IIf(InterfaceLanguage = InterfaceEnglish, "Purchases Invoice", "فاتورة المبيعات"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then


                    dTotalPrice = 0
                    CreateItemOfGroupAndAddToPanel()
                    dtsAllTable.Tables(0).Rows.Clear()

                    lblChange.Visible = False
                    lblChangeValue.Visible = False


                    ' The total labels are reset to zero, with a currency suffix only on the
                    ' English labels.
                    If InterfaceLanguage = InterfaceArabic Then
                        lblSubTotal.Text = "0.0"
                        lblDISCUNTTOTAL.Text = "0.0"
                        lblSERVICETOTAL.Text = "0.0"
                        lblTAXTOTAL.Text = "0.0"
                        btnTotal.Text = " 00         المجموع"

                    Else
                        lblSubTotal.Text = "0.0 JD"
                        lblDISCUNTTOTAL.Text = "0.0 JD"
                        lblSERVICETOTAL.Text = "0.0 JD"
                        lblTAXTOTAL.Text = "0.0 "
                        btnTotal.Text = "TOTAL         00"

                    End If

                    btnAlart.Visible = False
                    SelectedRowIndex = 1
                End If
            End If

            ' The customer screen and the COM display are refreshed after either path, so they
            ' show the order as it now stands.
            If DisplayCustomerScreen Then

                ofrmOrderInformation.setDataaSourceForGridView(dtsAllTable.Tables(0), SelectedRowIndex, lblSubTotal.Text, lblDISCUNTTOTAL.Text, lblTAXTOTAL.Text, lblSERVICETOTAL.Text, btnTotal.Text, "", "")

            End If

            If EnableCustomerDisplayCOM1 Then SendTextToCOM()

            ProductNameOutlimitOfRequest = ""
        End If
        tbBarCode.Focus()

    End Sub


    ''' <summary>
    ''' Shows the current date, weekday and time, padding hour and minute to two digits, e.g. 9
    ''' hours 5 minutes becomes "09:05".
    ''' </summary>
    Private Sub timerDate_Tick(sender As Object, e As EventArgs) Handles timerDate.Tick
        lblDay.Text = Date.Now.Date
        lblDayName.Text = Date.Now.DayOfWeek.ToString
        If Date.Now.Hour.ToString.Length > 1 Then
            lblTime.Text = Date.Now.Hour

        Else
            lblTime.Text = "0" & Date.Now.Hour

        End If

        If Date.Now.Minute.ToString.Length > 1 Then
            lblTime.Text &= ":" & Date.Now.Minute

        Else
            lblTime.Text &= ":0" & Date.Now.Minute
        End If

    End Sub
    ''' <summary>
    ''' Runs payment and saving only when there is a total or at least one line.
    ''' bAllowCallingbtnTotal_Click is set to False for the duration, so a second call does nothing
    ''' until the first finishes.
    ''' </summary>
    Private Sub btnTotal_Click(sender As Object, e As EventArgs) Handles btnTotal.Click
        Dim CashierID, nPointNumber, iPayment_No, PurStore, nStoreNumber, CostumerID, oEmptyValue As Object
        If (dTotalPrice > 0 Or dtsAllTable.Tables(0).Rows.Count > 0) And bAllowCallingbtnTotal_Click = True Then
            AllowToSaveInvoice = False
            bAllowCallingbtnTotal_Click = False
            Dim nOrderType, nVoucherType, iDiscount_Type, iDiscount_Radio, ChequeNumber, iOrder_Type_No, iDiscount_Value, nChangeVlaueFromPayment3, SupplierInvoiceNumber, vNoteOutputsEntries As Object
            Dim userid As Integer = -1
            ' A supplier shown in green has the tax added to the total before payment.
            If cmbSuppliersNames.ForeColor = Color.Green Then
                dTotalPrice = dTotalPrice + dTotalTax
            End If

            FindTotalPriceItemOfNonComboForTheDiscount()
            Dim obj As New Invoice
            Dim bIsDoneAndSave As Boolean = False
            ' The payment dialog returns the order type, voucher type, store, cheque number and
            ' change value. Only when it reports bIsDoneAndSave is the purchase saved.
            Using frm As New frmPayment3(SuppType)

                frm.bCloseTheInvoiceAutomaticForTableReservation = bCloseTheInvoiceAutomaticForTableReservation
                frm.CashierID = dtCashier.Rows(0)("Users_ID")
                frm.cmbSuppliersNames.Text = cmbSuppliersNames.Text
                frm.ShowDialog()
                SupplierInvoiceNumber = frm.SupplierInvoiceNumber
                bIsDoneAndSave = frm.bIsDoneAndSave
                nOrderType = frm.nOrderType
                nVoucherType = frm.nVoucherType
                lblChangeValue.Text = frm.returnVlue
                nChangeVlaueFromPayment3 = frm.returnVlue
                vNoteOutputsEntries = frm.sNoteOutputsEntries
                nStoreNumber = frm.nStoreNumber
                PurStore = frm.PurStore
                iDiscount_Radio = -1
                iDiscount_Type = -1


                ' An empty cheque entry is passed on as -1.
                If frm.sChequeN <> String.Empty Then
                    ChequeNumber = frm.sChequeN
                Else
                    ChequeNumber = -1
                End If

                iOrder_Type_No = frm.iOrder_Type_No
                userid = frm.nUserID

                frm.Dispose()
            End Using

            If bIsDoneAndSave Then


                iPayment_No = 1
                CostumerID = cmbSuppliersNames.SelectedValue
                CashierID = dtCashier.Rows(0)("Users_ID")
                nPointNumber = PointNumber
                ' The value passed as iDiscount_Value is the invoice total. Order type 2 adds the
                ' delivery charge, taxed only when TotalTax is above 0, e.g. tax 1.6, subtotal 10,
                ' no discount, delivery 2 at 16% gives 1.6 + 10 + 2.32 = 13.92.
                If iOrder_Type_No = 2 Then
                    If TotalTax > 0 Then
                        iDiscount_Value = Val(TotalTax + TotalService + dSubTotalMoney - dTotalDiscountOnAllItem + (DeliveryValue * (1 + (ValueOfTaxInGeneral / 100)))).ToString("N2")
                    Else
                        iDiscount_Value = Val(TotalTax + TotalService + dSubTotalMoney - dTotalDiscountOnAllItem + (DeliveryValue * 1)).ToString("N2")
                    End If
                Else


                    iDiscount_Value = Val(TotalTax + TotalService + dSubTotalMoney - dTotalDiscountOnAllItem).ToString("N2")
                End If

                ' When the invoice tax option is index 1, prices are stored without tax, with Tax
                ' used as a fraction. For example, Tax 0.16 turns a TotalPrice of 23.2 into 20 and
                ' gives TaxV 20 × 1.16 − 20 = 3.2.
                If cmbInvoiceTax.SelectedIndex = 1 Then

                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                        dtsAllTable.Tables(0).Rows(i).Item("P_Cost") = dtsAllTable.Tables(0).Rows(i).Item("P_Cost") / (1 + dtsAllTable.Tables(0).Rows(i).Item("Tax"))
                        dtsAllTable.Tables(0).Rows(i).Item("SalePrice") = dtsAllTable.Tables(0).Rows(i).Item("SalePrice") / (1 + dtsAllTable.Tables(0).Rows(i).Item("Tax"))
                        dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") / (1 + dtsAllTable.Tables(0).Rows(i).Item("Tax"))
                        dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") / (1 + dtsAllTable.Tables(0).Rows(i).Item("Tax"))
                        ' TaxV is computed from TotalPrice after the division above, so this step
                        ' has to come last.
                        dtsAllTable.Tables(0).Rows(i).Item("TaxV") = dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") * (1 + dtsAllTable.Tables(0).Rows(i).Item("Tax")) - dtsAllTable.Tables(0).Rows(i).Item("TotalPrice")

                    Next

                End If
                obj.iPayment_Value = lblChangeValue.Text

                ' All collected values, the lines table and the tax options go to the master
                ' purchase save. The result decides whether a success label or an error message is
                ' shown.
                If Purchase.AddNew_MasterPurchase(CashierID, nPointNumber, iPayment_No, PurStore, nStoreNumber, CostumerID, oEmptyValue, nOrderType, nVoucherType, iDiscount_Type, iDiscount_Radio, ChequeNumber, iOrder_Type_No, iDiscount_Value, nChangeVlaueFromPayment3, dtsAllTable.Tables(0), SupplierInvoiceNumber, vNoteOutputsEntries, cmbInvoiceTax.SelectedIndex, chkCostWithOutTax.Checked, Date.Now, 1, True, Nothing, Nothing, Nothing, False) Then

                    Dim Text As String = ""

                    If InterfaceLanguage = InterfaceArabic Then
                        ' The voucher type picks the word for the success label. Values outside 1
                        ' to 6 leave it empty.
                        Select Case nVoucherType
                            Case 1
                                Text = "المشتريات"
                            Case 2
                                Text = "التحويلات"
                            Case 3
                                Text = "الاخراجات"
                            Case 4
                                Text = "الادخالات"
                            Case 5
                                Text = "مردود مشتريات"
                            Case 6
                                Text = "طلب شراء"
                        End Select

                        lblChangeValue.Text = "تمت بنجاح"
                        lblChange.Text = "الاضافة الى " & Text
                        dtsAllTable.Tables(0).Clear()
                    Else
                        Select Case nVoucherType
                            Case 1
                                Text = "Purchase"
                            Case 2
                                Text = "Transfer"
                            Case 3
                                Text = "Issue"
                            Case 4
                                Text = "Receipt"
                            Case 5
                                Text = "Return Purchase"
                            Case 6
                                Text = "Purchases Order"
                        End Select

                        lblChangeValue.Text = "Successfully"
                        lblChange.Text = "added to " & Text
                        dtsAllTable.Tables(0).Clear()

                    End If


                Else
                    If InterfaceLanguage = InterfaceArabic Then
                        MsgBox("تعذر اضافة الى قاعدة البيانات يرجى مراجعة المسؤول", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "فاتورة المبيعات")

                    Else
                        MsgBox("Unable to add to the database please check official", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Purchases Invoice")
                    End If

                End If

                ' After the save attempt, whether it worked or not, the panels are rebuilt and the
                ' supplier list goes back to its first entry.
                itemOfGroupPNL.Controls.Clear()
                lblChangeValue.Visible = True
                lblChange.Visible = True

                ' Any error from selecting the first supplier is ignored, e.g. when the list is
                ' empty.
                Try
                    cmbSuppliersNames.SelectedIndex = 0
                Catch ex As Exception

                End Try

                groupItemPNL.Controls.Clear()
                CreateGroupAndAddToPanel()
                btnAlart.Visible = False

                ' The cash drawer opens only for order type 1. OpenCashType 1 uses the library
                ' call, 0 starts the external program in the run folder, and other values open
                ' nothing.
                If AllowOpenCash AndAlso nOrderType = 1 Then

                    If OpenCashType = 1 Then
                        POSBuissnes.OpenCashDrawer.OpenCashDrawerFunction(CashPriterName)

                    ElseIf OpenCashType = 0 Then
                        Try
                            Process.Start(RunPahe.FullName & "\opendrw")
                        Catch ex As Exception
                            If InterfaceLanguage = InterfaceArabic Then
                                MsgBox("برنامج فتح الكاش  غير مرفق بالنسخة الرجاء مراجعه المسؤول", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "فاتورة المبيعات")
                            Else
                                MsgBox("Program open cash Unattached on version please refer to the official", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Purchases Invoice")
                            End If
                        End Try

                    End If

                End If

                nR_ID = -1

            Else
                ' When the payment dialog was not completed, the flags are restored and the method
                ' returns without resetting the form.
                bAllowCallingbtnTotal_Click = True
                AllowToSaveInvoice = True

                Exit Sub
            End If
            bAllowCallingbtnTotal_Click = True
            AllowToSaveInvoice = True

        End If
        ' These resets run after a save and also when there was nothing to save.
        nR_ID = -1
        HoldNumber = -1
        MoneyRequired()
        bCloseTheInvoiceAutomaticForTableReservation = False

        tbBarCode.Focus()
        cmbTypePrice.SelectedIndex = 0
        ' A price type other than 1 is put back to 1 with supplier type 0, and the supplier list
        ' is reloaded for that type.
        If typePrice <> 1 Then


            typePrice = 1
            SuppType = 0
            CreateItemOfGroupAndAddToPanel()
            cmbSuppliersNames.DataSource = Supplier.GetAll_SupplierInformations(SuppType).Tables(0)
            cmbSuppliersNames.DisplayMember = "Sup_Name"
            cmbSuppliersNames.ValueMember = "Sup_ID"

            tbBarCode.Focus()
        End If
        cmbTypePrice.Visible = False


    End Sub

    ''' <summary>
    ''' Returns focus to the barcode box after a menu item is clicked.
    ''' </summary>
    Private Sub mnsCash_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)
        tbBarCode.Focus()

    End Sub

    ''' <summary>
    ''' Clicking the layout panel puts focus back in the barcode box.
    ''' </summary>
    Private Sub TableLayoutPanel1_Click(sender As Object, e As EventArgs) Handles TableLayoutPanel1.Click
        tbBarCode.Focus()
    End Sub


End Class
