' Applies the discount dialog's result to the sales grid and handles keyboard entry in the barcode
' box. The dialog's value becomes a ratio that is written into every untagged row of dtsAllTable's
' first table, or into the selected row only; the rows are then renumbered and MoneyRequired is
' called. The subtotal and total captions are rebuilt as text with a currency tag, and dTotalPrice
' is parsed back out of that text. Nearly every handler ends by returning focus to tbBarCode so
' scanning can continue.
Partial Public Class frmPurchase
    Inherits System.Windows.Forms.Form

#Region "MYVariables"

#End Region
#Region "DiscountButton"
    Private Sub ntnDiscount_Click(sender As Object, e As EventArgs) Handles btnDiscount.Click

        ' Called before the dialog opens; the ratios below read dTotalPriceItemOfNonCombo and
        ' dMaxDiscountForSelectedItem.
        FindTotalPriceItemOfNonComboForTheDiscount()

        Dim sMsgSQLERROR As String = ""

        Dim DiscountOn As String


        ' The dialog is modal, so returnVlue, DiscountType and DiscountOn are read only after it
        ' closes.
        Using fr As frm_Discount = New frm_Discount(0, True)
            fr.ShowDialog()
            ' The local DiscountOn holds the returned value as text, and the numeric comparisons
            ' below convert it, so a negative return skips all discount work.
            DiscountOn = fr.returnVlue.ToString
            If DiscountOn >= 0 Then
                ' A False DiscountType means a money amount that must be turned into a ratio;
                ' otherwise the value is a percentage, so 15 becomes 0.15.
                If fr.DiscountType = False Then

                    If fr.DiscountOn = True Then
                        ' For the whole invoice the ratio is amount / (non-combo total + the tax
                        ' label's value); for example 10 off with 90 and tax 10 gives 0.1. A zero
                        ' total makes the divisor 1.
                        DiscounPerc = (fr.returnVlue / IIf(dTotalPriceItemOfNonCombo = 0, 1, dTotalPriceItemOfNonCombo + lblTAXTOTAL.Text)) ' Equal the Discount data 
                    Else
                        ' For one item the amount is divided by (1 + the current grid row's Tax)
                        ' and then by dMaxDiscountForSelectedItem, or by 1 when that is zero; for
                        ' example 11 with Tax 0.1 and 100 gives 0.1.
                        DiscounPerc = (fr.returnVlue / (1 + (dtsAllTable.Tables(0).Rows(nformationOFOrdersGV.CurrentRow.Index).Item("Tax"))) / IIf(dMaxDiscountForSelectedItem = 0, 1, dMaxDiscountForSelectedItem)) ' Equal the Discount data 
                    End If
                Else
                    DiscounPerc = fr.returnVlue / 100
                End If

                ' A True DiscountOn on the dialog spreads the discount over all rows; otherwise
                ' only row SelectedRowIndex changes.
                If fr.DiscountOn = True Then

' Control jumps back here after two rows are merged and one is deleted, so the scan restarts with
' bounds recounted from the changed table.
Start:
                    Dim rowNumber As Integer = dtsAllTable.Tables(0).Rows.Count - 1 'Declared the occured rows number
                    Dim lastRowIndex As Integer = dtsAllTable.Tables(0).Rows.Count - 1

                    For i = 0 To rowNumber


                        ' Rows whose name starts with "*" carry the per-item "*D_" marker set
                        ' further down, so an invoice-wide discount leaves them untouched.
                        If dtsAllTable.Tables(0).Rows(i).Item("ItemName").ToString.StartsWith("*") = False Then
                            ProductPrice = dtsAllTable.Tables(0).Rows(i).Item("SalePrice")
                            Dim flag As Boolean
                            flag = False

                            Try

                                If DiscountOn > 0 Then

                                    ' The old "DA_" is stripped before it is added again, so the
                                    ' prefix never doubles.
                                    dtsAllTable.Tables(0).Rows(i).Item("ItemName") = "DA_" & dtsAllTable.Tables(0).Rows(i).Item("ItemName").ToString.Replace("DA_", "")
                                End If


                                ' A zero discount removes the "DA_" marker from the row's name
                                ' instead.
                                If DiscountOn = 0 Then
                                    dtsAllTable.Tables(0).Rows(i).Item("ItemName") = dtsAllTable.Tables(0).Rows(i).Item("ItemName").ToString.Replace("DA_", "")

                                    flag = True
                                End If

                                ' Discount stores the ratio, while DiscountV, TaxV and ServicesV
                                ' are the quantity times the current DiscounValue, TaxValue and
                                ' ServiceValue fields.
                                dtsAllTable.Tables(0).Rows(i).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                dtsAllTable.Tables(0).Rows(i).Item("Discount") = DiscounPerc
                                ProductPrice = dtsAllTable.Tables(0).Rows(i).Item("SalePrice")
                                ServicePerc = dtsAllTable.Tables(0).Rows(i).Item("Services")
                                TaxPerc = dtsAllTable.Tables(0).Rows(i).Item("Tax")

                                ' TotalPrice is Quantity × (SalePrice − DiscounValue +
                                ' ServiceValue), so quantity 2, price 5, discount 0.5 and no
                                ' service give 9; tax is kept apart in TaxV.
                                dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * (ProductPrice - DiscounValue + ServiceValue)
                                dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue)
                                dtsAllTable.Tables(0).Rows(i).Item("DiscountV") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * DiscounValue
                                dtsAllTable.Tables(0).Rows(i).Item("TaxV") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * TaxValue
                                dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * ServiceValue




                            Catch ex As Exception


                                ' When a write fails, row i is merged into another row with the
                                ' same Barcode: its quantity is added there, that row's amounts
                                ' are recomputed, row i is deleted and the scan restarts.
                                For l = 0 To lastRowIndex
                                    ' A row is never compared with itself.
                                    If l = i Then Continue For
                                    If DiscountOn = 0 Then
                                        ' With a zero discount, the partner row must carry no
                                        ' "DA_" marker, so plain rows join plain rows.
                                        If dtsAllTable.Tables(0).Rows(i).Item("Barcode") = dtsAllTable.Tables(0).Rows(l).Item("Barcode") And dtsAllTable.Tables(0).Rows(l).Item("ItemName").ToString.StartsWith("DA_") = False Then
                                            dtsAllTable.Tables(0).Rows(l).Item("Quantity") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") + dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            ' This DiscountV uses row i's quantity and is
                                            ' overwritten below with the merged quantity; for
                                            ' example 3 plus 2 gives 5 units.
                                            dtsAllTable.Tables(0).Rows(l).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            dtsAllTable.Tables(0).Rows(l).Item("Discount") = DiscounPerc
                                            ProductPrice = dtsAllTable.Tables(0).Rows(l).Item("SalePrice")
                                            ServicePerc = dtsAllTable.Tables(0).Rows(l).Item("Services")
                                            TaxPerc = dtsAllTable.Tables(0).Rows(l).Item("Tax")

                                            dtsAllTable.Tables(0).Rows(l).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") * (ProductPrice - DiscounValue + ServiceValue)
                                            dtsAllTable.Tables(0).Rows(l).Item("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue)

                                            dtsAllTable.Tables(0).Rows(l).Item("DiscountV") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") * DiscounValue
                                            dtsAllTable.Tables(0).Rows(l).Item("TaxV") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") * TaxValue
                                            dtsAllTable.Tables(0).Rows(l).Item("ServicesV") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") * ServiceValue
                                            ' Deleting row i before restarting means the merged
                                            ' quantity is counted only in the partner row.
                                            dtsAllTable.Tables(0).Rows(i).Delete()
                                            GoTo Start
                                        End If
                                    Else
                                        ' With a positive discount, the partner row must already
                                        ' carry "DA_", so discounted rows join discounted rows.
                                        If dtsAllTable.Tables(0).Rows(i).Item("Barcode") = dtsAllTable.Tables(0).Rows(l).Item("Barcode") And dtsAllTable.Tables(0).Rows(l).Item("ItemName").ToString.StartsWith("DA_") = True Then
                                            dtsAllTable.Tables(0).Rows(l).Item("Quantity") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") + dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            dtsAllTable.Tables(0).Rows(l).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            dtsAllTable.Tables(0).Rows(l).Item("Discount") = DiscounPerc
                                            ProductPrice = dtsAllTable.Tables(0).Rows(l).Item("SalePrice")
                                            ServicePerc = dtsAllTable.Tables(0).Rows(l).Item("Services")
                                            TaxPerc = dtsAllTable.Tables(0).Rows(l).Item("Tax")
                                            dtsAllTable.Tables(0).Rows(l).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") * (ProductPrice - DiscounValue + ServiceValue)
                                            dtsAllTable.Tables(0).Rows(l).Item("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue)
                                            dtsAllTable.Tables(0).Rows(l).Item("DiscountV") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") * DiscounValue
                                            dtsAllTable.Tables(0).Rows(l).Item("TaxV") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") * TaxValue
                                            dtsAllTable.Tables(0).Rows(l).Item("ServicesV") = dtsAllTable.Tables(0).Rows(l).Item("Quantity") * ServiceValue
                                            dtsAllTable.Tables(0).Rows(i).Delete()
                                            GoTo Start

                                        End If
                                    End If

                                Next
                            End Try

                        End If

                    Next
                Else
                    ' Both markers are stripped before "*D_" is added, so the name carries one
                    ' marker, which the invoice-wide loop then skips.
                    Dim sItemCode As String = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString.Replace("DA_", "")
                    sItemCode = sItemCode.Replace("*D_", "")
                    ProductPrice = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("SalePrice")
                    ' Both branches set the same marker; for a positive discount a failed write
                    ' shows a notice in the interface language.
                    If DiscountOn > 0 Then

                        Try
                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName") = "*D_" & sItemCode

                        Catch ex As Exception
                            If InterfaceLanguage = InterfaceArabic Then
                                MsgBox("لقد قمت بالفعل بعملية الخصم للعنصر المحدد من قبل " & dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName"), MsgBoxStyle.Information, "فاتورة المبيعات")
                            Else
                                MsgBox("You Already Mad Discount for this item before !" & dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName"), MsgBoxStyle.Information, "Purchases Invoice")
                            End If

                        End Try

                    Else
                        dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName") = "*D_" & sItemCode


                    End If
                    ' The selected row's amounts follow the same formula as the invoice-wide loop.
                    dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity")
                    dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Discount") = DiscounPerc
                    ProductPrice = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("SalePrice")
                    ' DiscounPerc is read back from the row just written, so it keeps the value
                    ' stored above.
                    DiscounPerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Discount")
                    ServicePerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Services")
                    TaxPerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Tax")

                    dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity") * (ProductPrice - DiscounValue + ServiceValue)
                    dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue)

                    dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("DiscountV") = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity") * DiscounValue
                    dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("TaxV") = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity") * TaxValue
                    dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ServicesV") = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity") * ServiceValue
                End If
            End If
            fr.Dispose()
        End Using

        ' IndexRow is renumbered from 1 after any merges and deletions, so the visible numbering
        ' has no gaps.
        For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
            dtsAllTable.Tables(0).Rows(i).Item("IndexRow") = i + 1
        Next

        ' MoneyRequired runs after the table changes.
        MoneyRequired()

        tbBarCode.Focus()

    End Sub
#End Region

    Private Sub lblDISCUNTTOTAL_TextChanged(sender As Object, e As EventArgs) Handles lblDISCUNTTOTAL.TextChanged
        tbBarCode.Focus()
    End Sub
    Private Sub lblSubTotal_TextChanged(sender As Object, e As EventArgs) Handles lblSubTotal.TextChanged

        If InterfaceLanguage = InterfaceEnglish Then
            ' The caption is dSubTotalMoney minus the number left after "JD" is removed from the
            ' discount label; with 20 and "2.5 JD" it reads "TOTAL   17.5  JD".
            btnTotal.Text = "TOTAL   " & Val(dSubTotalMoney - Val(lblDISCUNTTOTAL.Text.Replace("JD", " ").Trim)) & "  JD"
        Else
            ' The Arabic caption puts the currency first and the word for total last;
            ' btnTotal_TextChanged strips both of them.
            btnTotal.Text = "د.ا " & Val(dSubTotalMoney - Val(lblDISCUNTTOTAL.Text.Replace("د.ا", "").Trim)) & "  المجموع"
        End If

        tbBarCode.Focus()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        tbBarCode.Focus()
    End Sub

    Private Sub btnTotal_TextChanged(sender As Object, e As EventArgs) Handles btnTotal.TextChanged
        If InterfaceLanguage = InterfaceEnglish Then
            ' This reverses the caption built above: the words and currency are stripped and the
            ' remaining number is converted into dTotalPrice.
            dTotalPrice = btnTotal.Text.Replace("TOTAL", "").Replace("JD", "").Trim()

        Else
            ' In the Arabic branch a failed conversion is swallowed, so dTotalPrice keeps its
            ' previous value.
            Try
                dTotalPrice = btnTotal.Text.Replace("المجموع", "").Replace("د.ا", "").Trim()

            Catch ex As Exception

            End Try

        End If

        tbBarCode.Focus()
    End Sub

    Private Sub tbParCode_KeyUp(sender As Object, e As KeyEventArgs) Handles tbBarCode.KeyUp
        ' With text in the box only Enter acts, adding the product through
        ' AddProductToGVByBarcode(False); with an empty box the keys act as shortcuts.
        If tbBarCode.Text.Trim.Length > 0 Then

            If e.KeyCode = Keys.Enter Then
                AddProductToGVByBarcode(False)
            End If
        Else

            If e.KeyCode = Keys.F1 Then
                btnUserInformation_Click(sender, e)
            End If
            If e.KeyCode = Keys.F9 Then
                Button2_Click(sender, e)
            End If
            If e.KeyCode = Keys.F3 Then
                btnPrintLastInvoice_Click(sender, e)
            End If
            ' On an empty box Enter acts like F5, and AllowToSaveInvoice is cleared during
            ' btnTotal_Click so a repeated key event in that time is ignored.
            If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Enter Then
                If AllowToSaveInvoice = True Then
                    AllowToSaveInvoice = False
                    btnTotal_Click(sender, e)
                    AllowToSaveInvoice = True
                End If
            End If

            ' F11 and F6 both call the same handler.
            If e.KeyCode = Keys.F11 Then
                Button4_Click_1(sender, e)
            End If
            If e.KeyCode = Keys.F6 Then
                Button4_Click_1(sender, e)
            End If
        End If
        ' Focus returns to the barcode box after every key, whatever shortcut ran.
        tbBarCode.Focus()
    End Sub
End Class
