' Partial form code for a purchase screen that reacts to choosing a supplier, adds items picked in
' a search dialog, registers a new supplier, guards the list of the day's purchases behind an
' optional cashier password, and totals line values for rows without certain name prefixes.
' Pressing Enter in the supplier combo reads the supplier's debt days and tax flag. These set the
' due-date controls, the pay type and the invoice tax mode. That tax mode, together with
' CB_CostWithOutTax, then decides how cost and tax are worked out when items are added. Item rows
' are kept in dtsAllTable.Tables(0), and the shared DT field holds the most recent item lookup.
Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    Private Sub cmbSuppliersNames_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbSuppliersNames.KeyDown
        If e.KeyCode = 13 Then
            ' The lookup expects at least one row for the selected supplier, because Rows(0) is
            ' read straight away.
            Dim DT As DataTable = POSBuissnes.Supplier.GetSupplierInformations_ByID(cmbSuppliersNames.SelectedValue).Tables(0)
            ' DebtCount is the supplier's credit period in days; Val turns blank or non-numeric
            ' text into 0, which counts as no credit.
            Dim BalnceSupplier As Long = Val(Convert.ToString(DT.Rows(0)("DebtCount")))
            If BalnceSupplier > 0 Then
                lbl_DayCount.Visible = True
                Num_DayCount.Visible = True
                lbl_DateDayCount.Visible = True
                dtp_DateDayCount.Visible = True
                dtp_DateDayCount.Visible = True
                Num_DayCount.Value = BalnceSupplier
                ' The due date is today plus the credit days, so 30 days from today gives a date
                ' 30 days ahead.
                dtp_DateDayCount.Text = DateTime.Now.AddDays(Num_DayCount.Value).ToShortDateString()
                cmbPayType.SelectedIndex = 0
            Else
                lbl_DayCount.Visible = False
                Num_DayCount.Visible = False
                lbl_DateDayCount.Visible = False
                dtp_DateDayCount.Visible = False
                ' With no credit days this stores 1 (0 + 1), the same default used for other keys.
                Num_DayCount.Value = BalnceSupplier + 1
                cmbPayType.SelectedIndex = 1
            End If
            ' The Sup_UnderTax text is converted to Boolean, so a true flag selects index 0 (taxed
            ' invoice) and any false flag selects index 1.
            cmbInvoiceTax.SelectedIndex = IIf(DT.Rows(0)("Sup_UnderTax").ToString(), 0, 1)
            If cmbInvoiceTax.SelectedIndex = 0 Then
                CB_CostWithOutTax.Visible = True
                For J = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                    dtsAllTable.Tables(0).Rows(J)("P_Cost") = dtsAllTable.Tables(0).Rows(J)("P_Cost")
                    dtsAllTable.Tables(0).Rows(J)("SalePrice") = dtsAllTable.Tables(0).Rows(J)("SalePrice")
                    dtsAllTable.Tables(0).Rows(J)("TotalPrice") = dtsAllTable.Tables(0).Rows(J)("TotalPrice")
                    dtsAllTable.Tables(0).Rows(J)("UnitPriceWithTDS") = dtsAllTable.Tables(0).Rows(J)("UnitPriceWithTDS")
                Next
            Else
                ' For an untaxed invoice the checkbox is forced on and hidden, so later item entry
                ' always takes the cost without dividing out tax.
                CB_CostWithOutTax.Checked = True
                CB_CostWithOutTax.Visible = False
                For J = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                    dtsAllTable.Tables(0).Rows(J)("P_Cost") = dtsAllTable.Tables(0).Rows(J)("P_Cost")
                    dtsAllTable.Tables(0).Rows(J)("SalePrice") = dtsAllTable.Tables(0).Rows(J)("SalePrice")
                    dtsAllTable.Tables(0).Rows(J)("TotalPrice") = dtsAllTable.Tables(0).Rows(J)("TotalPrice")
                    dtsAllTable.Tables(0).Rows(J)("UnitPriceWithTDS") = dtsAllTable.Tables(0).Rows(J)("UnitPriceWithTDS")
                Next

            End If
            tbSupplierInvoiceNumber.Focus()
        Else
            ' Any key other than Enter clears the due date and resets the day count to 1, so these
            ' values always come from the last Enter press.
            dtp_DateDayCount.Text = Nothing
            Num_DayCount.Value = 1

        End If
    End Sub
    Private Sub ComboBox1_KeyUp(sender As Object, e As KeyEventArgs)
        cmbSuppliersNames.DroppedDown = False
    End Sub
    Private Sub btnUserInformation_Click(sender As Object, e As EventArgs)
        ' Rows the user picks in the search dialog are each loaded into the entry fields and added
        ' one at a time through AddProductToGVByBarcode.
        Using frm As New frm_SearchAboutItemByPartOfName("", True, 1)
            frm.IsPurchase = True
            Call frm.ShowDialog()
            If frm.isDoneAndSave Then

                If frm.RetDT.Rows.Count > 0 Then
                    For K = 0 To frm.RetDT.Rows.Count - 1
                        'add items[] with kind textBox
                        tbBarCode.Text = frm.RetDT.Rows(K)("BarcodeId").ToString
                        txtQuantity.Text = frm.RetDT.Rows(K)("Quantity").ToString
                        ' A quantity of zero, or text that Val reads as zero, is replaced by 1.
                        If Val(txtQuantity.Text) = 0.0 Then
                            txtQuantity.Text = 1
                        End If
                        'take price from database 
                        Try
                            DT = oPur.dtGetItemsInformation("", tbBarCode.Text, StoreNo, SalePriceType, CompanyIncludeTax)
                        Catch ex As Exception
                            ' A failed lookup shows a message and skips only that row; the
                            ' remaining selected rows are still added.
                            MessageBox.Show(ex.Message)
                            Continue For
                        End Try
                        If DT.Rows.Count > 0 Then
                            If CB_CostWithOutTax.Checked Then
                                ' This tests whether the cost, rounded to three decimals, has no
                                ' fractional part. A cost of 12 gives "12.000", so 12 - 12 = 0 and
                                ' the text shows "12". A cost of 12.5 gives 12 - 12.5, which is
                                ' not zero, so the text shows "12.50000".
                                If Val(Val(DT.Rows(0)("lastcost").ToString()).ToString("0.000").Substring(0, Val(DT.Rows(0)("lastcost").ToString()).ToString("0.000").IndexOf("."))) - Val(Val(DT.Rows(0)("lastcost").ToString()).ToString("0.000")) = 0.0 Then
                                    txtCost.Text = Val(DT.Rows(0)("lastcost").ToString())
                                Else
                                    txtCost.Text = Val(DT.Rows(0)("lastcost").ToString()).ToString("0.00000")
                                End If
                            Else
                                ' Here the same whole-number test is applied to the cost after tax
                                ' is divided out. For example, lastcost 115 with P_Tax 0.15 gives
                                ' 115 / 1.15 = 100, which is shown as "100".
                                If Val(Val(DT.Rows(0)("lastcost") / (1 + Val(DT.Rows(0)("P_Tax")))).ToString("0.000").Substring(0, Val(DT.Rows(0)("lastcost") / (1 + Val(DT.Rows(0)("P_Tax")))).ToString("0.000").IndexOf("."))) - Val(Val(DT.Rows(0)("lastcost") / (1 + Val(DT.Rows(0)("P_Tax")))).ToString("0.000")) = 0.0 Then
                                    txtCost.Text = Val(DT.Rows(0)("lastcost") / (1 + Val(DT.Rows(0)("P_Tax"))))
                                Else
                                    txtCost.Text = Val(DT.Rows(0)("lastcost") / (1 + Val(DT.Rows(0)("P_Tax")))).ToString("0.00000")
                                End If
                            End If
                            lblItemName.Text = DT.Rows(0)("P_ADesc").ToString
                            ' P_Tax is stored as a fraction and shown as a percentage, so 0.15
                            ' appears as 15.
                            cmbTax.Text = Val(DT.Rows(0)("P_Tax").ToString) * 100
                        End If
                        If cmbInvoiceTax.SelectedIndex = 0 Then
                            If CB_CostWithOutTax.Checked Then
                                ' The tax is taken out of a price that already includes it. For
                                ' example, quantity 2, cost 115 and tax 15 give 2 × (115 / 1.15) ×
                                ' 0.15 = 30.
                                lblTaxValue.Text = (CDbl(txtQuantity.Text) * (CDbl(txtCost.Text) / (1 + CDbl(cmbTax.Text) / 100))) * CDbl(cmbTax.Text) / 100
                            Else
                                ' The tax is added on top of the cost. For example, quantity 2,
                                ' cost 100 and tax 15 give 200 × 15 / 100 = 30.
                                lblTaxValue.Text = ((CDbl(txtQuantity.Text) * CDbl(txtCost.Text)) * CDbl(cmbTax.Text)) / 100
                            End If
                        Else
                            lblTaxValue.Text = 0
                        End If
                        AddProductToGVByBarcode(False)
                    Next
                Else
                    ' When no rows come back, the barcode the dialog returns goes into tbBarCode,
                    ' and a simulated Enter keystroke is sent to the focused box so the barcode
                    ' field's own key handling adds the item.
                    tbBarCode.Text = frm.sBarcode
                    tbBarCode.Focus()
                    SendKeys.Send("{ENTER}")

                End If
            End If
            frm.Dispose()
        End Using
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)

        Using frm As New frm_PurchasesSupplier(cmbTypePrice.SelectedValue)
            frm.CloseWhenSave = True
            ' The supplier form is set to a blank new record before it is shown, and it closes
            ' itself once saved.
            frm.btnNew_Click(sender, e)
            frm.ShowDialog()
            If frm.isDoneAndSave Then
                ' The supplier list is reloaded so the new supplier exists in it. DisplayMember
                ' and ValueMember must be set before SelectedValue, which selects the new supplier
                ' by its Sup_ID.
                cmbSuppliersNames.DataSource = POSBuissnes.Supplier.GetAll_SupplierInformations(SuppType).Tables(0)
                cmbSuppliersNames.DisplayMember = "Sup_Name"
                cmbSuppliersNames.ValueMember = "Sup_ID"
                cmbSuppliersNames.SelectedValue = frm.ReturnSupplierID
                ' The selection handler is called directly so that fields depending on the
                ' supplier are refreshed for the new entry.
                cmdCustumerName_SelectedValueChanged(sender, e)
                If frm.SuppUnderTax Then
                    cmbInvoiceTax.SelectedIndex = 0
                    CB_CostWithOutTax.Visible = True
                Else
                    cmbInvoiceTax.SelectedIndex = 1
                    CB_CostWithOutTax.Visible = False
                End If
                frm.Dispose()
                tbSupplierInvoiceNumber.Focus()
            End If
        End Using
    End Sub
    Public Sub PrintTheLastInvoice(R_ID, CloseTable)
        Dim PosNo As Integer = POSBuissnes.Rest.GetPosNo(CompID, LocalBranchNo)

        ' The POS number for this company and branch is passed along with R_ID, CloseTable and the
        ' current dTotalPrice to the report printer, which handles the rest of the printing.
        POSBuissnes.PrintCrystalReport.PrintTheLastInvoiceBySetting(OrderNumberingMethode, True, PosNo, True, R_ID, CloseTable, False, False, dTotalPrice, False, "", 0, -1)
    End Sub
    Private Sub btnPrintLastInvoice_Click(sender As Object, e As EventArgs) Handles btn_PrintLastInvoice.Click
        ' When the cashier has no PrintInvoice password, the day's purchases open without any
        ' prompt.
        If dtCashier.Rows(0)("PrintInvoice").ToString.Trim = "" Then
            Dim frm As New frm_AllPurchasesOfTheCurrentDay
            frm.ShowDialog()
            frm.Dispose()
        Else
            Using frm As New frm_Password(False)
                frm.ShowDialog()
                Dim intValue As String = frm.returnVlue.ToString()
                ' A returned value of 0 skips both the purchase list and the wrong-password
                ' message.
                If Not intValue = 0 Then
                    ' The entered value must match the cashier's stored PrintInvoice value exactly
                    ' before the list opens.
                    If intValue = dtCashier.Rows(0)("PrintInvoice") Then
                        Dim frmPurchases As New frm_AllPurchasesOfTheCurrentDay
                        frmPurchases.ShowDialog()
                        frmPurchases.Dispose()
                    Else
                        PlayAudioMethod("IncorrectPassword.wav")
                        Console.Beep()
                        Console.Beep()
                        Console.Beep()
                        Using msg As New frm_Msg(ChangeMessages("Incorrectpasswordpleasetryagain"), False, 0)
                            msg.ShowDialog()
                        End Using
                    End If
                End If
                frm.Dispose()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Sums SalePrice × Quantity into dTotalPriceItemOfNonCombo for rows whose ItemName does not
    ''' start with "*C", "D*" or "DA_". For example, a row "Bolt" with 2 × 5 and a row "*C Set" give
    ''' a total of 10.
    ''' </summary>
    Public Sub FindTotalPriceItemOfNonComboForTheDiscount()
        ' With no rows the total is reset to 0.
        dTotalPriceItemOfNonCombo = 0
        If dtsAllTable.Tables(0).Rows.Count > 0 Then
            For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                If Not dtsAllTable.Tables(0).Rows(i)("ItemName").ToString().StartsWith("*C") _
                    AndAlso Not dtsAllTable.Tables(0).Rows(i)("ItemName").ToString().StartsWith("D*") _
                    AndAlso Not dtsAllTable.Tables(0).Rows(i)("ItemName").ToString().StartsWith("DA_") Then
                    dTotalPriceItemOfNonCombo += dtsAllTable.Tables(0).Rows(i)("SalePrice") * dtsAllTable.Tables(0).Rows(i)("Quantity")
                End If
            Next
        End If
    End Sub
End Class
