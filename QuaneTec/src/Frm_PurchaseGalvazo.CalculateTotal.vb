' Recalculates one purchase line's discount, tax and total from the form's cost, quantity,
' discount and tax controls, and writes the results back into those same controls. The caller's
' argument chooses which discount field is rebuilt: the percent from the amount, or the amount
' from the percent. Invoice-tax index 0 works tax out of the discounted amount when
' CB_CostWithOutTax is checked and adds it on when it is not; any other index sets tax to zero.
' The text boxes and labels are the only shared state, and later steps re-read values written by
' earlier ones, so the order of the steps matters.
Partial Public Class Frm_PurchaseGalvazo
    Inherits Form


    ''' <summary>
    ''' FixdDiscount = 1 clears the amount, so a percent in txtDiscountPer is turned into an amount.
    ''' Any other value clears the percent, so Val("") gives 0 and the code falls through to the
    ''' branches that turn txtDiscountValue into a percent.
    ''' </summary>
    Private Sub CalculateTotal(ByVal FixdDiscount As Integer)
        If FixdDiscount = 1 Then
            txtDiscountValue.Text = ""
        Else
            txtDiscountPer.Text = ""
        End If
        ' Val reads leading digits and gives 0 for blank or non-numeric text, so an empty or
        ' text-only cost or quantity goes to the Else at the end. That Else zeroes tax and total
        ' and leaves the discount fields as the first step left them.
        If Val(txtCost.Text) > 0 And Val(txtQuantity.Text) > 0 Then
            ' The Catch below is empty, so a failure part-way through keeps whatever labels were
            ' already written and leaves the rest showing their old text.
            Try

                ' Only index 0 applies cmbTax. Every other index gives a tax value of 0.
                If cmbInvoiceTax.SelectedIndex = 0 Then
                    'Calculate Total with out Tax 
                    If CB_CostWithOutTax.Checked = True Then
                        ' A percent is used only when it lies in (0, 100]. A cleared or zero
                        ' percent means the amount typed in txtDiscountValue is the source
                        ' instead.
                        If Val(txtDiscountPer.Text) > 0 And Val(txtDiscountPer.Text) <= 100 Then
                            ' Every "If … = 0" of this shape tests for a whole number. It takes
                            ' the digits before "." in the five-decimal text and subtracts the
                            ' full value. For example, 12.5 gives 12 − 12.5 ≠ 0, so "12.50000" is
                            ' written, while 12 gives 0, so a plain "12" is written. The test
                            ' needs "." in the formatted text; without it, Substring throws and
                            ' the Catch ends the calculation.
                            If Val(Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.000").Substring(0, Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000").IndexOf("."))) - Val(Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000")) = 0 Then
                                ' Worked example: cost 10, quantity 5 and 10 % give 50 × 10 / 100
                                ' = 5, a whole number, so "5" is written.
                                txtDiscountValue.Text = Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100)
                            Else
                                txtDiscountValue.Text = Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000")
                            End If
                        ElseIf Val(txtDiscountPer.Text) > 100 Then
                            ' A percent over 100 shows the DiscountNotCorrect message modally and
                            ' changes neither field. The total is still computed below with
                            ' whatever amount the box holds, which is 0 if it was just cleared.
                            Dim fMsg As New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0)
                            fMsg.ShowDialog()
                        Else
                            ' Amount-to-percent path. An amount of 0 or less, or a blank one,
                            ' resets both discount fields to "0" so the total is undiscounted.
                            If Val(txtDiscountValue.Text) > 0 Then
                                ' The amount may not exceed cost × quantity. A larger amount shows
                                ' the message and stays in the box unchanged.
                                If Val(txtDiscountValue.Text) <= Val(txtCost.Text) * Val(txtQuantity.Text) Then
                                    ' Worked example: an amount of 5 on cost 10 × quantity 5 gives
                                    ' 5 / 50 × 100 = 10, so "10" is written into txtDiscountPer.
                                    If Val(Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000").Substring(0, Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000").IndexOf("."))) - Val(Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000")) = 0 Then
                                        txtDiscountPer.Text = Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100)
                                    Else
                                        txtDiscountPer.Text = Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000")
                                    End If

                                Else
                                    Dim fMsg As New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0)
                                    fMsg.ShowDialog()
                                End If
                            Else
                                txtDiscountValue.Text = "0"
                                txtDiscountPer.Text = "0"
                            End If
                        End If
                        ' In this branch the total is cost × quantity minus the discount, with no
                        ' tax added, because the tax is treated as already inside the cost.
                        If Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)).ToString("0.00000").Substring(0, Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)).ToString("0.00000").IndexOf("."))) - Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)).ToString("0.00000")) = 0 Then
                            lblTotal.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text))
                        Else
                            lblTotal.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)).ToString("0.00000")
                        End If

                        ' The tax shown is the part of the discounted amount that the rate
                        ' accounts for: net − net / (rate / 100 + 1). For example, a net of 115 at
                        ' rate 15 gives 115 − 100 = 15. cmbTax.Text is converted to a number for
                        ' the division, and text that cannot be converted throws into the empty
                        ' Catch.
                        If Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) / (cmbTax.Text / 100 + 1)).ToString("0.00000").Substring(0, Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) / (cmbTax.Text / 100 + 1)).ToString("0.00000").IndexOf("."))) - Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) / (cmbTax.Text / 100 + 1)).ToString("0.00000")) = 0 Then
                            lblTaxValue.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) / (cmbTax.Text / 100 + 1))
                        Else
                            lblTaxValue.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) / (cmbTax.Text / 100 + 1)).ToString("0.00000")
                        End If

                    Else
                        'Calculate Total with Tax 
                        If Val(txtDiscountPer.Text) > 0 And Val(txtDiscountPer.Text) <= 100 Then
                            ' The discount is taken off cost × quantity, before the tax, which is
                            ' worked out further down on what is left.
                            If Val(Val((Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000").Substring(0, Val((Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000").IndexOf("."))) - Val(Val((Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000")) = 0 Then
                                ' Worked example: cost 10, quantity 5 and 10 % give a discount of
                                ' 5.
                                txtDiscountValue.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) * Val(txtDiscountPer.Text) / 100)
                            Else
                                txtDiscountValue.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) * Val(txtDiscountPer.Text) / 100).ToString("0.00000")
                            End If

                        ElseIf Val(txtDiscountPer.Text) > 100 Then
                            Dim fMsg As New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0)
                            fMsg.ShowDialog()
                        Else
                            ' Same amount-to-percent rules as the checked branch: a blank or
                            ' non-positive amount zeroes both fields, and an amount over cost ×
                            ' quantity shows the message.
                            If Val(txtDiscountValue.Text) > 0 Then
                                ' The cap in this branch is cost × quantity, as in the one above.
                                If Val(txtDiscountValue.Text) <= Val(txtCost.Text) * Val(txtQuantity.Text) Then
                                    ' Same whole-number test as elsewhere, written with the
                                    ' subtraction applied to the formatted strings themselves,
                                    ' which VB converts to numbers before comparing.
                                    If Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000").Substring(0, Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000").IndexOf(".")) - Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000") = 0 Then

                                        txtDiscountPer.Text = Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text)) * 100)
                                    Else
                                        txtDiscountPer.Text = Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000")
                                    End If

                                Else
                                    Dim fMsg As New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0)
                                    fMsg.ShowDialog()
                                End If
                            Else
                                txtDiscountValue.Text = "0"
                                txtDiscountPer.Text = "0"
                            End If
                        End If
                        ' Tax is added on top of the discounted amount: net × (rate / 100 + 1) −
                        ' net. With net 45 at rate 15 this gives 51.75 − 45 = 6.75.
                        If Val(Val((Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) * (cmbTax.Text / 100 + 1) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text))).ToString("0.00000").Substring(0, Val((Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) * (cmbTax.Text / 100 + 1) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text))).ToString("0.00000").IndexOf("."))) - Val(Val((Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) * (cmbTax.Text / 100 + 1) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text))).ToString("0.00000")) = 0 Then
                            lblTaxValue.Text = Val((Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) * (cmbTax.Text / 100 + 1) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)))
                        Else
                            lblTaxValue.Text = Val((Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)) * (cmbTax.Text / 100 + 1) - (Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text))).ToString("0.00000")
                        End If

                        ' This must run after lblTaxValue is written, because it reads the tax
                        ' back from the label, rounded to five decimals if it had decimals. With
                        ' cost 10, quantity 5, discount 5 and tax 6.75, the total is 50 + 6.75 − 5
                        ' = 51.75.
                        If Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)).ToString("0.00000").Substring(0, Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)).ToString("0.00000").IndexOf("."))) - Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)).ToString("0.00000")) = 0 Then
                            lblTotal.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text))
                        Else
                            lblTotal.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)).ToString("0.00000")
                        End If

                    End If


                Else
                    ' Set first so that the branches below, which read lblTaxValue back, see a tax
                    ' of 0.
                    lblTaxValue.Text = "0"
                    ' With tax forced to 0, both sub-branches give the same figures: discount on
                    ' cost × quantity, and total equal to cost × quantity minus the discount.
                    If CB_CostWithOutTax.Checked = True Then
                        If Val(txtDiscountPer.Text) > 0 And Val(txtDiscountPer.Text) <= 100 Then
                            If Val(Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000").Substring(0, Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000").IndexOf("."))) - Val(Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000")) = 0 Then
                                txtDiscountValue.Text = Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100)
                            Else
                                txtDiscountValue.Text = Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000")
                            End If
                        ElseIf Val(txtDiscountPer.Text) > 100 Then
                            Dim fMsg As New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0)
                            fMsg.ShowDialog()
                        Else
                            If Val(txtDiscountValue.Text) > 0 Then
                                If Val(txtDiscountValue.Text) <= Val(txtCost.Text) * Val(txtQuantity.Text) Then
                                    If Val(Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000").Substring(0, Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000").IndexOf("."))) - Val(Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000")) = 0 Then
                                        txtDiscountPer.Text = Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100)
                                    Else
                                        txtDiscountPer.Text = Val(Val(txtDiscountValue.Text) / Val(Val(txtCost.Text) * Val(txtQuantity.Text)) * 100).ToString("0.00000")
                                    End If

                                Else
                                    Dim fMsg As New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0)
                                    fMsg.ShowDialog()
                                End If
                            Else
                                txtDiscountValue.Text = "0"
                                txtDiscountPer.Text = "0"
                            End If
                        End If
                        If Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)).ToString("0.00000").Substring(0, Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)).ToString("0.00000").IndexOf("."))) - Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)).ToString("0.00000")) = 0 Then
                            lblTotal.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text))
                        Else
                            lblTotal.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) - Val(txtDiscountValue.Text)).ToString("0.00000")
                        End If
                    Else
                        If Val(txtDiscountPer.Text) > 0 And Val(txtDiscountPer.Text) <= 100 Then
                            ' The base here is cost × quantity plus lblTaxValue. That label was
                            ' just set to "0", so the base equals cost × quantity.
                            If Val(Val((Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000").Substring(0, Val((Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000").IndexOf("."))) - Val(Val((Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000")) = 0 Then
                                txtDiscountValue.Text = Val((Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * Val(txtDiscountPer.Text) / 100)
                            Else
                                txtDiscountValue.Text = Val((Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * Val(txtDiscountPer.Text) / 100).ToString("0.00000")
                            End If

                        ElseIf Val(txtDiscountPer.Text) > 100 Then
                            Dim fMsg As New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0)
                            fMsg.ShowDialog()
                        Else
                            If Val(txtDiscountValue.Text) > 0 Then
                                ' The cap on the amount uses the same base as the percent
                                ' calculation. An amount above it shows the message and is left in
                                ' place.
                                If Val(txtDiscountValue.Text) <= Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) Then
                                    If Val(Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * 100).ToString("0.00000").Substring(0, Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * 100).ToString("0.00000").IndexOf("."))) - Val(Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * 100).ToString("0.00000")) = 0 Then
                                        txtDiscountPer.Text = Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * 100)
                                    Else
                                        txtDiscountPer.Text = Val(Val(txtDiscountValue.Text) / (Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text)) * 100).ToString("0.00000")
                                    End If

                                Else
                                    Dim fMsg As New frm_Msg(ChangeMessages("DiscountNotCorrect"), False, 0)
                                    fMsg.ShowDialog()
                                End If
                            Else
                                txtDiscountValue.Text = "0"
                                txtDiscountPer.Text = "0"
                            End If
                        End If
                        ' Adds the label's tax of 0 and subtracts the discount. For example, 50 +
                        ' 0 − 5 gives "45".
                        If Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)).ToString("0.00000").Substring(0, Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)).ToString("0.00000").IndexOf("."))) - Val(Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)).ToString("0.00000")) = 0 Then
                            lblTotal.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text))
                        Else
                            lblTotal.Text = Val(Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)).ToString("0.00000")
                        End If
                    End If


                End If

            Catch ex As Exception

            End Try


        Else
            ' Cost or quantity is zero, negative or not numeric, so tax and total are shown as "0"
            ' and nothing else is computed.
            lblTaxValue.Text = "0"
            lblTotal.Text = "0"
        End If

    End Sub

End Class
