' Fills the purchase-entry fields when the user leaves the barcode box. It first looks for the
' barcode among the lines already in GV_InformationOFOrders and, if found, reloads that line for
' editing. If not, it asks oPur for the item's details and fills in cost, name and tax. If the
' item is unknown, it opens frm_Products to create it and then queries again. The shared DT table
' and the AddOrEdit flag carry state between this handler and the rest of the form.
Imports POSBuissnes
Imports System.ComponentModel

Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    Private Sub tbBarCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbBarCode.Validating
        ' Runs only when a barcode is typed and no item is loaded yet, so leaving the box again
        ' after an item is shown does nothing.
        If tbBarCode.Text.Trim <> "" And lblItemName.Text = "" Then
            For i As Integer = 0 To GV_InformationOFOrders.Rows.Count - 1
                ' Both sides are trimmed, so a barcode typed with stray spaces still matches the
                ' stored grid line.
                If Trim(GV_InformationOFOrders.Rows(i).Cells("Col_PID").Value) = Trim(tbBarCode.Text) Then
                    tbBarCode.Text = GV_InformationOFOrders.Rows(i).Cells("Col_PID").Value
                    lblItemName.Text = GV_InformationOFOrders.Rows(i).Cells("Col_ItemNameGV").Value
                    txtCost.Text = GV_InformationOFOrders.Rows(i).Cells("Col_UnitPriceWithTDS").Value
                    txtQuantity.Text = GV_InformationOFOrders.Rows(i).Cells("Col_Qty").Value
                    txtDiscountPer.Text = GV_InformationOFOrders.Rows(i).Cells("Col_DiscountGV").Value
                    txtDiscountValue.Text = GV_InformationOFOrders.Rows(i).Cells("Col_DiscountVGV").Value
                    cmbTax.Text = GV_InformationOFOrders.Rows(i).Cells("Col_ItemTaxPer").Value
                    lblTaxValue.Text = GV_InformationOFOrders.Rows(i).Cells("Col_TaxValues").Value
                    lblTotal.Text = GV_InformationOFOrders.Rows(i).Cells("Col_Column4").Value
                    mtxtExpiryDate.Text = GV_InformationOFOrders.Rows(i).Cells("Col_ExpairyDate").Value
                    txtBonus.Text = GV_InformationOFOrders.Rows(i).Cells("Col_Bouns").Value
                    txtCost.Focus()
                    txtCost.SelectAll()

                    ' Marks the loaded values as an existing grid line. Exit Sub stops the
                    ' database lookup below from overwriting the values just copied from the grid.
                    AddOrEdit = "EDIT"
                    Btn_UpdateItem.Visible = True
                    Button1.Visible = True
                    Exit Sub
                End If
            Next

            Try
                tbBarCode.Text = tbBarCode.Text.Trim
                ' Overwrites the shared DT table. If the query throws, the handler returns quietly
                ' and the fields stay empty.
                DT = oPur.dtGetItemsInformation("", tbBarCode.Text, cmbStore.SelectedValue, SalePriceType, CompanyIncludeTax)
            Catch ex As Exception
                Exit Sub
            End Try
            If DT.Rows.Count > 0 Then
                If CB_CostWithOutTax.Checked Then
                    ' Checks whether the cost has no fractional part at three decimals. It
                    ' subtracts the formatted value from its integer part. For example, 12 gives
                    ' "12.000", and 12 - 12 = 0, so the box shows "12". A cost of 12.5 gives 12 -
                    ' 12.5 ≠ 0, so the box shows "12.50000".
                    If Val(Val(DT.Rows(0).Item("lastcost").ToString).ToString("0.000").Substring(0, Val(DT.Rows(0).Item("lastcost").ToString).ToString("0.000").IndexOf("."))) - Val(Val(DT.Rows(0).Item("lastcost").ToString).ToString("0.000")) = 0 Then
                        txtCost.Text = Val(DT.Rows(0).Item("lastcost").ToString)
                    Else
                        txtCost.Text = Val(DT.Rows(0).Item("lastcost").ToString).ToString("0.00000")
                    End If
                Else
                    ' With the checkbox cleared, lastcost is treated as tax-inclusive and divided
                    ' by 1 + P_Tax, so P_Tax acts as a fraction. For example, 115 with P_Tax 0.15
                    ' gives 100, which is whole and shows "100". The same whole-number test as
                    ' above then applies.
                    If Val(Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax")))).ToString("0.000").Substring(0, Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax")))).ToString("0.000").IndexOf("."))) - Val(Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax")))).ToString("0.000")) = 0 Then
                        txtCost.Text = Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax"))))
                    Else
                        txtCost.Text = Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax")))).ToString("0.00000")
                    End If
                End If

                lblItemName.Text = DT.Rows(0).Item("P_ADesc").ToString
                ' Picks the tax entry by its Tax_ID key, not by the text shown.
                cmbTax.SelectedValue = Val(DT.Rows(0).Item("Tax_ID"))

                Btn_UpdateItem.Visible = True
                Button1.Visible = True
            Else
                ' Unknown barcode: opens the product form in add mode, preset with this barcode
                ' and store, so the new product can be created without retyping.
                Dim f As New frm_Products
                f.IsPurchases = True
                f.IsAddNew = True
                f.PurBarcode = tbBarCode.Text.Trim
                f.Purchase_StoreNo = cmbStore.SelectedValue
                Me.SendToBack()
                ' Blocks until the product form closes.
                f.ShowDialog()
                Try
                    ' Queries again with the same barcode. If the product was not saved, DT comes
                    ' back empty and nothing is filled.
                    DT = oPur.dtGetItemsInformation("", tbBarCode.Text, cmbStore.SelectedValue, SalePriceType, CompanyIncludeTax)

                Catch ex As Exception
                    Exit Sub
                End Try
                If DT.Rows.Count > 0 Then
                    ' Same cost rounding as above. Unlike the first lookup, this path leaves the
                    ' update buttons as they were.
                    If CB_CostWithOutTax.Checked Then
                        If Val(Val(DT.Rows(0).Item("lastcost").ToString).ToString("0.000").Substring(0, Val(DT.Rows(0).Item("lastcost").ToString).ToString("0.000").IndexOf("."))) - Val(Val(DT.Rows(0).Item("lastcost").ToString).ToString("0.000")) = 0 Then
                            txtCost.Text = Val(DT.Rows(0).Item("lastcost").ToString)
                        Else
                            txtCost.Text = Val(DT.Rows(0).Item("lastcost").ToString).ToString("0.00000")
                        End If
                    Else
                        If Val(Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax")))).ToString("0.000").Substring(0, Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax")))).ToString("0.000").IndexOf("."))) - Val(Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax")))).ToString("0.000")) = 0 Then
                            txtCost.Text = Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax"))))
                        Else
                            txtCost.Text = Val(DT.Rows(0).Item("lastcost") / (1 + Val(DT.Rows(0).Item("P_Tax")))).ToString("0.00000")
                        End If
                    End If

                    lblItemName.Text = DT.Rows(0).Item("P_ADesc").ToString
                    cmbTax.SelectedValue = Val(DT.Rows(0).Item("Tax_ID"))
                End If
                ' Returns focus to the barcode box with its text selected, ready for the next
                ' entry.
                tbBarCode.Focus()
                tbBarCode.SelectAll()
            End If

        End If
    End Sub

    Private Sub txtQuantity_Validating(sender As Object, e As CancelEventArgs) Handles txtQuantity.Validating

    End Sub
End Class
