' Applies a discount chosen in a modal discount dialog to the order lines in the first table of
' dtsAllTable, either across the whole order or on the selected line only, then renumbers the
' lines and calls MoneyRequired. The dialog's value becomes a fraction in the shared field
' DiscounPerc. Each touched row gets its Discount, DiscountV, TaxV, ServicesV, TotalPrice and
' UnitPriceWithTDS rewritten from shared price fields, with CompanyIncludeTax choosing whether
' SalePrice already holds tax. Item-name prefixes mark state: "DA_" tags lines under an order-wide
' discount and "*D_" tags a line discount, which the order-wide pass then skips. The other
' handlers rebuild the total button text from the subtotal and discount labels and return focus to
' the barcode box.
Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DistCust and Isloaded are only passed on to frm_Discount. A negative value back from the
    ''' dialog leaves every row untouched, but the rows are still renumbered and MoneyRequired still
    ''' runs.
    ''' </summary>
    Private Sub DiscountItems(Optional DistCust As Decimal = 0, Optional Isloaded As Boolean = True)

        ' dTotalPriceItemOfNonCombo, the divisor for an order-wide amount discount below, is read
        ' only after this call.
        Call FindTotalPriceItemOfNonComboForTheDiscount()


        Dim IndexItemName As String = ""
        Dim returnVlueAsDouble_Milaria As Decimal
        ' The dialog is modal, so returnVlue, DiscountType and DiscountOn are read only after the
        ' user closes it.
        Using Frm_Discount As New frm_Discount(DistCust, Isloaded)
            Frm_Discount.ShowDialog()
            returnVlueAsDouble_Milaria = Frm_Discount.returnVlue

            If Not (returnVlueAsDouble_Milaria < 0) Then

                ' DiscountType False means returnVlue is an amount that must be turned into a
                ' fraction; otherwise it is a percentage, so 10 gives 10 / 100 = 0.1.
                If Frm_Discount.DiscountType = False Then
                    If Frm_Discount.DiscountOn Then
                        ' Order-wide amount: divided by the non-combo total plus the tax label,
                        ' with 1 used when that total is 0. For example, 15 against a total of 140
                        ' and tax of 10 gives 15 / 150 = 0.1.
                        DiscounPerc = Frm_Discount.returnVlue / IIf(dTotalPriceItemOfNonCombo = 0, 1, dTotalPriceItemOfNonCombo + lblTAXTOTAL.Text)
                    Else
                        ' Single-line amount: the tax is first taken out using the Tax of the
                        ' grid's current row, then the result is divided by
                        ' dMaxDiscountForSelectedItem, or by 1 when that is 0. For example, 11 /
                        ' 1.1 / 100 = 0.1.
                        DiscounPerc = Frm_Discount.returnVlue / (1 + dtsAllTable.Tables(0).Rows(nformationOFOrdersGV.CurrentRow.Index)("Tax")) / IIf(dMaxDiscountForSelectedItem = 0, 1, dMaxDiscountForSelectedItem)
                    End If
                Else
                    DiscounPerc = CDec(returnVlueAsDouble_Milaria) / 100
                End If

                ' DiscountOn selects the order-wide pass over all rows; otherwise only the row at
                ' SelectedRowIndex is changed.
                If Frm_Discount.DiscountOn Then
' Control jumps back here after a row is merged into another and deleted, so max and maxAll are
' recomputed from the new row count and the pass starts again from row 0.
Loop1:
                    Dim max As Integer = dtsAllTable.Tables(0).Rows.Count - 1
                    Dim maxAll As Integer = dtsAllTable.Tables(0).Rows.Count - 1
                    For i = 0 To max
                        ' Rows whose names start with "*", such as line-discounted "*D_" rows,
                        ' keep their own discount and are skipped by this pass.
                        If Not dtsAllTable.Tables(0).Rows(i)("ItemName").ToString.StartsWith("*") Then
                            ProductPrice = dtsAllTable.Tables(0).Rows(i)("SalePrice")
                            Dim SaveDiscount As Boolean = False

                            Try
                                ' The old "DA_" is removed before it is added again, so repeated
                                ' discounts never stack the prefix; a zero discount on the next
                                ' line removes it instead.
                                If returnVlueAsDouble_Milaria > 0 Then dtsAllTable.Tables(0).Rows(i)("ItemName") = "DA_" & dtsAllTable.Tables(0).Rows(i)("ItemName").ToString.Replace("DA_", "")

                                If returnVlueAsDouble_Milaria = 0 Then dtsAllTable.Tables(0).Rows(i)("ItemName") = dtsAllTable.Tables(0).Rows(i)("ItemName").ToString.Replace("DA_", "") : SaveDiscount = True
                                ' DiscountV is first written with DiscounValue rounded to 3
                                ' places, then written again unrounded near the end of the Try.
                                dtsAllTable.Tables(0).Rows(i)("DiscountV") = System.Math.Round(DiscounValue, 3) * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                dtsAllTable.Tables(0).Rows(i)("Discount") = DiscounPerc

                                ' With tax-inclusive pricing, SalePrice is used as is and TaxValue
                                ' is added per unit; otherwise the price is grossed up by (1 +
                                ' Tax) and no TaxValue is added to the unit price.
                                If CompanyIncludeTax Then
                                    ProductPrice = dtsAllTable.Tables(0).Rows(i)("SalePrice")
                                    dtsAllTable.Tables(0).Rows(i)("TotalPrice") = dtsAllTable.Tables(0).Rows(i)("Quantity") * (ProductPrice + TaxValue - DiscounValue + ServiceValue)
                                    dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                                    dtsAllTable.Tables(0).Rows(i)("TaxV") = dtsAllTable.Tables(0).Rows(i)("Quantity") * TaxValue
                                Else
                                    ProductPrice = dtsAllTable.Tables(0).Rows(i)("SalePrice") * ((dtsAllTable.Tables(0).Rows(i)("Tax") + 1))
                                    dtsAllTable.Tables(0).Rows(i)("TotalPrice") = dtsAllTable.Tables(0).Rows(i)("Quantity") * (ProductPrice - DiscounValue + ServiceValue)
                                    dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                                    ' The tax is taken again from the sale price, less the discount
                                    ' plus the service, for example 2 * 75 * 0.1 * (1 - 0.1) = 13.5.
                                    dtsAllTable.Tables(0).Rows(i)("TaxV") = CDbl(dtsAllTable.Tables(0).Rows(i)("Quantity")) * CDbl(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * CDbl(dtsAllTable.Tables(0).Rows(i)("Tax")) * (1 - CDbl(DiscounPerc) + IIf(nR_ID <> -1, CDbl(dtsAllTable.Tables(0).Rows(i)("Services")), 0))
                                End If

                                ' An nR_ID of -1 turns service off, so ServicePerc and ServicesV
                                ' are both set to 0.
                                If nR_ID <> -1 Then
                                    ServicePerc = dtsAllTable.Tables(0).Rows(i)("Services")
                                    dtsAllTable.Tables(0).Rows(i)("ServicesV") = dtsAllTable.Tables(0).Rows(i)("Quantity") * ServiceValue
                                Else
                                    ServicePerc = 0
                                    dtsAllTable.Tables(0).Rows(i)("ServicesV") = 0
                                End If

                                ' TaxPerc and ServicePerc are set from this row after its
                                ' TotalPrice and TaxV have already been written above.
                                TaxPerc = dtsAllTable.Tables(0).Rows(i)("Tax")
                                dtsAllTable.Tables(0).Rows(i)("DiscountV") = dtsAllTable.Tables(0).Rows(i)("Quantity") * DiscounValue
                            Catch ex As Exception
                                Debug.Print(ex.Message)
                                For II = 0 To maxAll
                                    If returnVlueAsDouble_Milaria = 0 Then
                                        If dtsAllTable.Tables(0).Rows(i)("Barcode") = dtsAllTable.Tables(0).Rows(II)("Barcode") And Not dtsAllTable.Tables(0).Rows(II)("ItemName").ToString.StartsWith("DA_") Then
                                            With dtsAllTable.Tables(0).Rows(II)
                                                ' Row i's quantity is added to row II, whose
                                                ' discount, service, tax and totals are then
                                                ' recalculated for the combined quantity.
                                                .Item("Quantity") = .Item("Quantity") + dtsAllTable.Tables(0).Rows(i)("Quantity")
                                            End With

                                            dtsAllTable.Tables(0).Rows(II)("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                            dtsAllTable.Tables(0).Rows(II)("Discount") = DiscounPerc

                                            If CompanyIncludeTax Then
                                                ProductPrice = dtsAllTable.Tables(0).Rows(II)("SalePrice")
                                                dtsAllTable.Tables(0).Rows(II)("TotalPrice") = dtsAllTable.Tables(0).Rows(II)("Quantity") * (ProductPrice + TaxValue - DiscounValue + ServiceValue)
                                                dtsAllTable.Tables(0).Rows(II)("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                                            Else
                                                ProductPrice = dtsAllTable.Tables(0).Rows(II)("SalePrice") * ((dtsAllTable.Tables(0).Rows(II)("Tax") + 1))
                                                dtsAllTable.Tables(0).Rows(II)("TotalPrice") = dtsAllTable.Tables(0).Rows(II)("Quantity") * (ProductPrice - DiscounValue + ServiceValue)
                                                dtsAllTable.Tables(0).Rows(II)("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                                            End If

                                            If nR_ID <> -1 Then
                                                ServicePerc = dtsAllTable.Tables(0).Rows(II)("Services")
                                                dtsAllTable.Tables(0).Rows(II)("ServicesV") = dtsAllTable.Tables(0).Rows(II)("Quantity") * ServiceValue
                                            Else
                                                ServicePerc = 0
                                                dtsAllTable.Tables(0).Rows(II)("ServicesV") = 0
                                            End If

                                            TaxPerc = dtsAllTable.Tables(0).Rows(II)("Tax")
                                            dtsAllTable.Tables(0).Rows(II)("DiscountV") = dtsAllTable.Tables(0).Rows(II)("Quantity") * DiscounValue
                                            dtsAllTable.Tables(0).Rows(II)("TaxV") = dtsAllTable.Tables(0).Rows(II)("Quantity") * TaxValue
                                            ' Deleting row i changes the row indexes, so the pass
                                            ' restarts at Loop1 instead of continuing either For
                                            ' loop.
                                            dtsAllTable.Tables(0).Rows(i).Delete()
                                            GoTo Loop1
                                        End If
                                    Else
                                        ' Positive discount: the merge target is the row that
                                        ' already carries "DA_" for the same barcode.
                                        If dtsAllTable.Tables(0).Rows(i)("Barcode") = dtsAllTable.Tables(0).Rows(II)("Barcode") And dtsAllTable.Tables(0).Rows(II)("ItemName").ToString.StartsWith("DA_") Then
                                            With dtsAllTable.Tables(0).Rows(II)
                                                .Item("Quantity") = .Item("Quantity") + dtsAllTable.Tables(0).Rows(i)("Quantity")
                                            End With

                                            dtsAllTable.Tables(0).Rows(II)("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                            dtsAllTable.Tables(0).Rows(II)("Discount") = DiscounPerc

                                            If nR_ID <> -1 Then
                                                ServicePerc = dtsAllTable.Tables(0).Rows(II)("Services")
                                                dtsAllTable.Tables(0).Rows(II)("ServicesV") = dtsAllTable.Tables(0).Rows(II)("Quantity") * ServiceValue
                                            Else
                                                ServicePerc = 0
                                                dtsAllTable.Tables(0).Rows(II)("ServicesV") = 0
                                            End If

                                            TaxPerc = dtsAllTable.Tables(0).Rows(II)("Tax")
                                            ' With tax-inclusive pricing, ProductPrice is not reread
                                            ' from row II. It still holds the value set while row i
                                            ' was processed, and row i shares row II's barcode.
                                            If CompanyIncludeTax Then
                                                dtsAllTable.Tables(0).Rows(II)("TotalPrice") = dtsAllTable.Tables(0).Rows(II)("Quantity") * (ProductPrice + TaxValue - DiscounValue + ServiceValue)
                                                dtsAllTable.Tables(0).Rows(II)("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                                            Else
                                                ProductPrice = dtsAllTable.Tables(0).Rows(II)("SalePrice") * ((dtsAllTable.Tables(0).Rows(II)("Tax") + 1))
                                                dtsAllTable.Tables(0).Rows(II)("TotalPrice") = dtsAllTable.Tables(0).Rows(II)("Quantity") * (ProductPrice - DiscounValue + ServiceValue)
                                                dtsAllTable.Tables(0).Rows(II)("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                                            End If

                                            dtsAllTable.Tables(0).Rows(II)("DiscountV") = dtsAllTable.Tables(0).Rows(II)("Quantity") * DiscounValue
                                            dtsAllTable.Tables(0).Rows(II)("TaxV") = dtsAllTable.Tables(0).Rows(II)("Quantity") * TaxValue
                                            dtsAllTable.Tables(0).Rows(i).Delete()
                                            GoTo Loop1
                                        End If
                                    End If
                                Next
                            End Try
                        End If
                    Next
                Else
                    ' Both prefixes are stripped so the line ends up with exactly one "*D_",
                    ' whatever it was tagged with before.
                    Dim NewItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ItemName").ToString.Replace("DA_", "")
                    NewItemName = NewItemName.Replace("*D_", "")

                    ProductPrice = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("SalePrice")

                    ' For a positive discount the rename is guarded. If it throws, the user is
                    ' told the line already has a discount and the row update is skipped by
                    ' jumping to SkipLineDiscount.
                    If returnVlueAsDouble_Milaria > 0 Then
                        Try
                            dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ItemName") = "*D_" & NewItemName
                        Catch ex As Exception
                            Dim mg As New frm_Msg(SharedFunction.ChangeMessages("YouAlreadyMadDiscountforthisitembefore"), False, 0)
                            mg.ShowDialog()
                            GoTo SkipLineDiscount
                        End Try
                    Else
                        ' A zero discount also gets the "*D_" tag, and this rename is not guarded.
                        dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ItemName") = "*D_" & NewItemName

                    End If

                    dtsAllTable.Tables(0).Rows(SelectedRowIndex)("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Quantity")
                    dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Discount") = DiscounPerc


                    If CompanyIncludeTax Then
                        ProductPrice = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("SalePrice")
                    Else
                        ProductPrice = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("SalePrice") * ((dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Tax") + 1))
                    End If

                    ' DiscounPerc is reread from the row just written, so it keeps the value
                    ' computed above.
                    DiscounPerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Discount")

                    If nR_ID <> -1 Then
                        ServicePerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Services")
                    Else
                        ServicePerc = 0
                    End If

                    TaxPerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Tax")

                    ' Same unit-price rule as the order-wide pass: TaxValue is added only when
                    ' CompanyIncludeTax is set.
                    If CompanyIncludeTax Then
                        dtsAllTable.Tables(0).Rows(SelectedRowIndex)("TotalPrice") = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Quantity") * (ProductPrice + TaxValue - DiscounValue + ServiceValue)
                        dtsAllTable.Tables(0).Rows(SelectedRowIndex)("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                    Else
                        dtsAllTable.Tables(0).Rows(SelectedRowIndex)("TotalPrice") = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Quantity") * (ProductPrice - DiscounValue + ServiceValue)
                        dtsAllTable.Tables(0).Rows(SelectedRowIndex)("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                    End If

                    dtsAllTable.Tables(0).Rows(SelectedRowIndex)("DiscountV") = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Quantity") * DiscounValue
                    dtsAllTable.Tables(0).Rows(SelectedRowIndex)("TaxV") = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Quantity") * TaxValue
                    If nR_ID <> -1 Then
                        dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ServicesV") = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("Quantity") * ServiceValue
                    Else
                        dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ServicesV") = 0
                    End If

                End If
            End If
' Reached either normally or from a failed line rename; in both cases the dialog is disposed and
' the Using block ends.
SkipLineDiscount:
            Frm_Discount.Dispose()
        End Using

        ' IndexRow is renumbered from 1 in the current row order, so deletes from merges leave no
        ' gaps.
        For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
            dtsAllTable.Tables(0).Rows(i).Item("IndexRow") = i + 1

        Next

        MoneyRequired()

        ' Reset after MoneyRequired so DiscounPerc holds 0 for any later code that reads it.
        DiscounPerc = 0
        Debug.Print(lblSubTotal.Text & " " & lblTAXTOTAL.Text & " " & lblDISCUNTTOTAL.Text, btn_Total.Text)
    End Sub

    ''' <summary>
    ''' Whatever the label text, the only effect is to return focus to the barcode box.
    ''' </summary>
    Private Sub lblDISCUNTTOTAL_TextChanged(sender As Object, e As EventArgs)

        If lblDISCUNTTOTAL.Text.EndsWith(MainCurrency) Then
        Else

        End If

        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' The total shown is dSubTotalMoney less the number in the discount label, so 150 less 15
    ''' shows 135. The currency text is removed before Val because Val stops at the first character
    ''' it cannot read as a number.
    ''' </summary>
    Private Sub lblSubTotal_TextChanged(sender As Object, e As EventArgs)
        If InterfaceLanguage = InterfaceEnglish Then
            btn_Total.Text = "TOTAL" & "      " & Val(dSubTotalMoney - Val(lblDISCUNTTOTAL.Text.Replace(MainCurrency, " ").Trim)) & "  " & MainCurrency
        Else
            ' Other interface languages put the currency first and the label last.
            btn_Total.Text = MainCurrency & " " & Val(dSubTotalMoney - Val(lblDISCUNTTOTAL.Text.Replace(MainCurrency, "").Trim)) & "    المجموع"

        End If
        tbBarCode.Focus()
    End Sub
    ''' <summary>
    ''' Its only effect is to return focus to the barcode box.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        tbBarCode.Focus()
    End Sub

End Class
