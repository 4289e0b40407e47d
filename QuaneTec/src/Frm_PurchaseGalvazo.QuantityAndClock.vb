' Handles three form events for a purchase order screen. Raising an item's quantity edits the row
' at nRowCount in dtsAllTable.Tables(0), recomputes its line total and refreshes the money totals.
' Button2 clears the order: a password is demanded when a printed item or a reserved table (nR_ID)
' is involved, and in that case the hold is saved and printed, and the table is released. Without
' either, the user confirms and the grid is emptied. Every click then resets the entry fields. A
' timer keeps the date and time labels current.
Imports System.Data.SqlClient
Imports POSBuissnes
Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplier invoice number box, emptied by the Button2 reset.
    ''' </summary>
    Private WithEvents tbSupplierInvoiceNumber As System.Windows.Forms.TextBox

    Private Sub IncreaseTheQuantity_Click(sender As Object, e As EventArgs)
        Try

            ' With no rows nothing is changed, so nRowCount is only read when a row exists.
            If dtsAllTable.Tables(0).Rows.Count > 0 Then

                Dim nQuantity As Integer = dtsAllTable.Tables(0).Rows(nRowCount).Item(2)
                nQuantity = nQuantity + 1
                dtsAllTable.Tables(0).Rows(nRowCount).Item(2) = nQuantity
                ' Column 3 is column 2 times column 1, so quantity 2 raised to 3 with a column 1
                ' value of 1.5 gives 4.5.
                dtsAllTable.Tables(0).Rows(nRowCount).Item(3) = nQuantity * dtsAllTable.Tables(0).Rows(nRowCount).Item(1)
                MoneyRequiredRet()
            End If

            dtsAllTable.Tables(0).Dispose()
        Catch ex As Exception
            ' Any failure, such as nRowCount outside the rows, is only shown to the user and the
            ' edit is not retried.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If GV_InformationOFOrders.Rows.Count > 0 Then

            ' A single row whose NumberOfPrint is filled sets isAllowToClearGV to False, which
            ' routes the click to the password path.
            For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1 Step 1

                If (dtsAllTable.Tables(0).Rows(i).Item("NumberOfPrint").Equals(DBNull.Value) = False) Then
                    isAllowToClearGV = False
                End If
            Next

            ' The password is asked unless no printed item was found and no table is selected.
            If ((isAllowToClearGV = True AndAlso nR_ID = -1) = False) Then
                Using Frmpass As New QuaneTec.frm_Password(False)
                    Frmpass.ShowDialog()
                    Dim PasValue As String = Frmpass.returnVlue.ToString

                    ' Either of the two stored passwords is accepted.
                    If (PasValue = DeleteHoldPassword Or PasValue = DeleteHoldPasswordOfUser) Then

                        ' Printed rows are kept but set to quantity 0, while unprinted rows are
                        ' removed below.
                        For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1 Step 1
                            If dtsAllTable.Tables(0).Rows(i).Item("NumberOfPrint").Equals(DBNull.Value) = False Then
                                dtsAllTable.Tables(0).Rows(i).Item("Quantity") = 0
                            End If
                        Next


                        If dtsAllTable.Tables(0).Rows.Count > 0 Then
                            ' Deleting runs from the last index down, so a row removed from the
                            ' collection does not shift the indexes still to be visited.
                            For j = dtsAllTable.Tables(0).Rows.Count - 1 To 0 Step -1
                                If dtsAllTable.Tables(0).Rows(j).Item("NumberOfPrint").Equals(DBNull.Value) = True Then
                                    dtsAllTable.Tables(0).Rows(j).Delete()
                                End If

                            Next
                        End If

                        Dim oInvoice As New POSBuissnes.Invoice

                        ' This reads Rows(0) of the reservation only when the lookup found the
                        ' table.
                        If TypeOfSystemIsRestaurant = WithTimeCounter Then 'All changing in the field we must update the time
                            Dim dt As DataTable = POSBuissnes.ReservationTables.Get_ReservationTableInformation(nR_ID)
                            ' The table's customer, number and name are sent to the timed report
                            ' before the reservation is reset on the next line.
                            If dt.Rows.Count > 0 Then POSBuissnes.PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime(dt.Rows(0).Item("C_Name"), dt.Rows(0).Item("R_TableNumber"), dt.Rows(0).Item("R_Name"), nR_ID)
                            POSBuissnes.ReservationTables.Update_ReservationTableData(nR_ID, 0, False, "", "")

                        End If

                        'AddHoldToTheHoldTable (insert in Invoices Table)
                        If HoldNumber <> -1 Then

                            ' The remaining rows are written as a hold only when a hold number is
                            ' set, and the same rows are then printed as the hold report.
                            oInvoice.AddNew_SlaveTable(dtsAllTable.Tables(0), cmbSuppliersNames.Text, False, 1, variables.LocalBranchNo, variables.CompID, -1)
                            ' The supplier name is printed only when the selected supplier value
                            ' is above 1, otherwise an empty name is passed.
                            POSBuissnes.PrintCrystalReport.PrintHoldCrystalReport(dtsAllTable.Tables(0), HoldNumber, IIf(cmbSuppliersNames.SelectedValue > 1, cmbSuppliersNames.Text, ""), 0, LetterInTheHold)
                        End If

                        'After Save the data in invoice table clear the GV
                        dtsAllTable.Tables(0).Rows.Clear()

                        ' Without the time counter the hold record is marked closed. With it, the
                        ' reserved table is released instead.
                        If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                            oHold_Table.hHold_Number = HoldNumber
                            oHold_Table.hHold_Status = False
                            oHold_Table.Update_Status_PurchaseHoldTable()

                        Else
                            If (nR_ID <> -1) Then

                                dtReservationTableInformation = POSBuissnes.ReservationTables.Get_ReservationTableInformation(nR_ID)
                                If dtReservationTableInformation.Rows(0).Item("R_IsConnectedToPort") = True Then

                                    If dtReservationTableInformation.Rows(0).Item("R_CodeCloseTable").Equals(DBNull.Value) = False Then
                                        ' A port close that returns False only shows a message,
                                        ' and the release still continues.
                                        If POSBuissnes.ReservationTables.OpenAndClosePort(dtReservationTableInformation.Rows(0).Item("R_CodeCloseTable")) = False Then
                                            Dim frm As New frm_Msg(ChangeMessages("OncloseTtableerrorconnicttocom1"), False, 0)
                                            frm.ShowDialog()
                                        End If

                                    End If


                                End If
                            End If

                            POSBuissnes.ReservationTables.Update_ReservationTableData(nR_ID, 0, False, "", "")
                            ' The table is read only above, for a selected table.
                            If dtReservationTableInformation IsNot Nothing Then dtReservationTableInformation.Dispose()
                        End If

                        MoneyRequiredRet()
                        HoldNumber = -1
                        ' nR_ID is now -1, so if no printed item was found the confirmation block
                        ' below also runs in this same click.
                        nR_ID = -1 'After finish the hold because in the hold we make selected for table (to make the order in the closing of order we make this value equal 0)
                        txtTransNo.Enabled = True

                    ElseIf PasValue = 0 Then

                    Else
                        ' A wrong password plays a sound, beeps three times and shows a message,
                        ' and leaves the order untouched.
                        PlayAudioMethod("IncorrectPassword.wav")
                        Console.Beep()
                        Console.Beep()
                        Console.Beep()
                        Dim frm As New frm_Msg(ChangeMessages("Incorrectpasswordpleasetryagain"), False, 0)
                        frm.ShowDialog()

                    End If
                    Frmpass.Dispose()
                End Using

            End If

            ' The confirmation appears only while no printed item was found and no table is still
            ' selected, and its default button is Cancel.
            If (isAllowToClearGV = True AndAlso nR_ID = -1) Then

                ' The message and the caption are picked by the interface language.
                If (MessageBox.Show(IIf(InterfaceLanguage = InterfaceEnglish, "Are you sure you want to delete all items?", "هل انت متاكد من حذف جميع المواد المدرجة ؟"), IIf(InterfaceLanguage = InterfaceEnglish, "Purchases Invoice", "فاتورة المبيعات"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK) Then

                    ' The total is zeroed and the item panel rebuilt before the rows are cleared.
                    dTotalPrice = 0

                    CreateItemOfGroupAndAddToPanel()
                    dtsAllTable.Tables(0).Rows.Clear()

                    lblChange.Visible = False
                    lblChangeValue.Visible = False
                    If InterfaceLanguage = InterfaceArabic Then
                        lblSubTotal.Text = "0.0"
                        lblNet.Text = "0.0"

                        lblDISCUNTTOTAL.Text = "0.0"

                        lblSERVICETOTAL.Text = "0.0"

                        lblTAXTOTAL.Text = "0.0"
                        Lbl_SubTotal2.Text = "0.0"
                    Else
                        ' The English labels add a " JD" suffix to the subtotal, discount and
                        ' service totals only.
                        lblSubTotal.Text = "0.0 JD"
                        lblNet.Text = "0.0"

                        lblDISCUNTTOTAL.Text = "0.0 JD"

                        lblSERVICETOTAL.Text = "0.0 JD"

                        lblTAXTOTAL.Text = "0.0 "

                        Lbl_SubTotal2.Text = "0.0"
                    End If

                    SelectedRowIndex = 1 'When close the order set the value of select row = 1 (The first item)
                End If

            End If

            ' Both customer displays are refreshed from the current, possibly emptied, table.
            If DisplayCustomerScreen = True Then
                ofrmOrderInformation.setDataaSourceForGridView(dtsAllTable.Tables(0), SelectedRowIndex, lblSubTotal.Text, lblDISCUNTTOTAL.Text, lblTAXTOTAL.Text, lblSERVICETOTAL.Text, btn_Save.Text, "", "")
            End If

            If EnableCustomerDisplayCOM1 = True Then
                SendTextToCOM()
            End If

            ProductNameOutlimitOfRequest = ""
            cmbTransType.Enabled = True
        End If
        ' The reset below runs on every click, even when the grid had no rows.
        AddOrEdit = "ADD"
        tbBarCode.Focus()
        cmbInvoiceTax.SelectedIndex = 1
        Num_DayCount.Value = 1
        dtp_DateDayCount.Text = ""
        CB_CostWithOutTax.Checked = False
        cmbSuppliersNames.SelectedIndex = 0
        tbSupplierInvoiceNumber.Text = ""
        mtxtTransDate.Text = DateTime.Now.ToShortDateString()
        cmbStore.SelectedIndex = 0
        cmbPayType.SelectedIndex = 1
        cmbTransType.SelectedIndex = 0
        cmbBranches.SelectedIndex = 0
        txtNots.Text = ""
        Btn_UpdateItem.Visible = False
        Button1.Visible = False
        ' Val turns a non-numeric result into 0, so an empty purchase table gives number 1.
        txtTransNo.Text = Val(POSBuissnes.Purchase.GetMaxPurchaseNo()) + 1
    End Sub

    Private Sub timerDate_Tick(sender As Object, e As EventArgs) Handles timerDate.Tick
        lbl_Day.Text = Date.Now.Date

        lbl_DayName.Text = Date.Now.DayOfWeek.ToString()
        ' A single-digit hour gets a leading zero: hour 7 shows as "07".
        If Date.Now.Hour.ToString.Length > 1 Then
            lbl_Time.Text = Date.Now.Hour
        Else
            lbl_Time.Text = "0" & Date.Now.Hour
        End If
        ' Minutes are padded the same way, so 7:05 reads "07:05".
        If Date.Now.Minute.ToString.Length > 1 Then
            lbl_Time.Text &= ":" & Date.Now.Minute
        Else
            lbl_Time.Text &= ":0" & Date.Now.Minute
        End If

    End Sub

End Class
