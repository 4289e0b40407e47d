' Recalculates the sale or return totals from the cart rows in the first table of dtsAllTable and
' shows them on the form. For each row it looks up any quantity offer for the barcode, adds to
' form-level subtotal, discount, tax and service fields, and rewrites the row's UnitPriceWithTDS
' and TotalPrice columns. After the loop it formats those fields into the labels and the total
' button, numbers the rows in reverse, and enables or disables the cash and discount actions. It
' then switches the customer screen between an advertising form for an empty cart and an
' order-information form fed from the labels just written, and can push text to a COM display.
Imports POSBuissnes
Imports System.IO.Ports
Imports AxWMPLib
Imports QuaneTec.Printer
Imports QuariLia.MIE_Client_Lib
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports APIProject
Imports System.Drawing.Printing
Imports System.Net.Sockets
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports POSDataAccess

Partial Public Class frmFrontOffice
    Inherits Form

    ''' <summary>
    ''' The running totals are form fields, so they are zeroed at the start and each call sums the
    ''' cart from scratch instead of adding to the previous call's result.
    ''' </summary>
    Private Sub MoneyRequired()
        Dim ItemEBT As Boolean = False
        dTotalDiscountOnAllItem = 0
        TotalTax = 0
        TotalService = 0
        dSubTotalMoney = 0
        dTotalTax = 0
        ' lblCountOfItems is also used as an accumulator later, since each row's quantity is added
        ' to the Val of its current text, so it must start at "0" here.
        lblCountOfItems.Text = "0"
        lblNoOfItems.Text = "0"
        lblTAXTOTAL.Text = "0"
        Dim TotalPriceETB As Double = 0
        Dim countETB As Decimal = 0
        CountEBTWithoutTax = 0
        TotalPriceWithEBT = 0
        TotalPriceInvoice = 0
        Dim CountPriceTaxETB As Decimal = 0
        ' A non-empty cart gets the full recalculation; an empty one only has its displays reset
        ' in the Else branch.
        If dtsAllTable.Tables(0).Rows.Count > 0 Then

            For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                ' ItemEBT is reset per row, so one row's EBT status never carries over to the
                ' next.
                ItemEBT = False
                Dim dtOffer As New DataTable
                ' Any lookup failure is swallowed and dtOffer stays an empty table, so the row is
                ' priced as if it had no offer.
                Try
                    dtOffer = POSBuissnes.Offer.SelectOfferForItemNew(dtsAllTable.Tables(0).Rows(i).Item("Barcode"), variables.CompID, variables.LocalBranchNo)
                Catch ex As Exception

                End Try
                ' Ordinary sales take this branch; when ReturnInvoice is set, the Else branch
                ' below handles the rows instead.
                If ReturnInvoice = False Then

                    If dtOffer.Rows.Count > 0 Then 'offer
                        Dim RemainPrice As Double = 0
                        Dim prvPrice As Double = 0
                        Dim OfferPriceQty As Double
                        Dim prvQty As Double
                        ' An offer applies only once the line quantity reaches the offer quantity;
                        ' below that, the whole quantity is priced at SalePrice in the Else
                        ' branch.
                        If dtOffer.Rows(0).Item("OfferQty").ToString <= dtsAllTable.Tables(0).Rows(i).Item("Quantity") Then
                            ' The quantity is split into whole offer bundles and a remainder using
                            ' integer division. For example, Quantity 7 with OfferQty 3 gives 7 \
                            ' 3 = 2 bundles, so 6 units at the offer price and prvQty = 1 unit at
                            ' the normal price.
                            OfferPriceQty = ((Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) \ Val(dtOffer.Rows(0).Item("OfferQty").ToString)) * Val(dtOffer.Rows(0).Item("OfferQty").ToString))
                            prvQty = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) - OfferPriceQty

                            If OfferPriceQty > 0 Then

                                If CompanyIncludeTax Then
                                    If SalePriceType = 1 Then
                                        ' This gives the per-unit offer price with tax removed.
                                        ' For example, OfferPrice 30, OfferQty 3 and Tax 0.15 give
                                        ' 30 / 3 / 1.15, about 8.696. When SalePriceType is not 1,
                                        ' the next branch keeps the per-unit offer price with its
                                        ' tax included.
                                        prvPrice = (Val(dtOffer.Rows(0).Item("OfferPrice"))) / Val(dtOffer.Rows(0).Item("OfferQty")) / (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax").ToString) + 1)
                                    Else
                                        prvPrice = (Val(dtOffer.Rows(0).Item("OfferPrice"))) / Val(dtOffer.Rows(0).Item("OfferQty"))
                                    End If
                                Else
                                    prvPrice = (Val(dtOffer.Rows(0).Item("OfferPrice"))) / Val(dtOffer.Rows(0).Item("OfferQty")) / (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax").ToString) + 1)
                                End If

                            End If

                            If prvQty > 0 Then

                                ' The leftover units outside full bundles are priced at the
                                ' product's P_Price1, read from the first row returned. The
                                ' product is fetched only when a remainder exists; otherwise
                                ' RemainPrice stays 0.
                                Dim newdtProduct As DataTable = POSBuissnes.Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i).Item("Barcode").ToString, variables.CompID, variables.LocalBranchNo).Tables(0)
                                RemainPrice = newdtProduct.Rows(0).Item("P_Price1").ToString
                            End If

                            ' These form fields are overwritten for each offer row, so they hold
                            ' the values of the last offered line processed.
                            prvOfferQty = Val(dtOffer.Rows(0).Item("OfferQty").ToString)
                            prvOfferPrice = (Val(dtOffer.Rows(0).Item("OfferPrice")))

                        Else
                            ' prvQty and RemainPrice stay at their default 0 here, so the subtotal
                            ' line below reduces to SalePrice * Quantity.
                            prvPrice = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice"))
                            OfferPriceQty = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                        End If
                        ' The subtotal adds bundle units at the offer unit price plus remainder
                        ' units at P_Price1. In the example above this is 6 * 8.696 + 1 *
                        ' P_Price1.
                        dSubTotalMoney += prvPrice * OfferPriceQty + RemainPrice * prvQty
                        ' When prices include tax, the row's stored DiscountV is used; otherwise
                        ' the discount is the quantity times the form's DiscounValue.
                        If CompanyIncludeTax = True Then
                            dTotalDiscountOnAllItem += dtsAllTable.Tables(0).Rows(i).Item("DiscountV")
                        Else
                            dTotalDiscountOnAllItem += dtsAllTable.Tables(0).Rows(i).Item("Quantity") * DiscounValue
                        End If

                        If ifCustumerIsTaxFree = False Then
                            If CompanyIncludeTax Then
                                ' Both forms yield base * Tax. For a base of 100 and Tax 0.15,
                                ' this gives 15 directly, or 100 * 1.15 - 100 = 15 in the Else
                                ' branch.
                                TotalTax += (prvPrice * OfferPriceQty + RemainPrice * prvQty) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax"))
                            Else
                                TotalTax += ((prvPrice * OfferPriceQty + RemainPrice * prvQty) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax") + 1) - (prvPrice * OfferPriceQty + RemainPrice * prvQty))
                            End If
                        End If

                    Else
                        ' A row without an offer contributes SalePrice * Quantity to the subtotal
                        ' and its stored DiscountV to the discount.
                        dSubTotalMoney += Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice") * dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                        dTotalDiscountOnAllItem += dtsAllTable.Tables(0).Rows(i).Item("DiscountV")

                        ' A row counts as EBT only for an EBT customer and when its EBT column
                        ' holds any non-null value.
                        If CustEBT = True And Not IsDBNull(dtsAllTable.Tables(0).Rows(i).Item("EBT")) Then
                            ItemEBT = True
                        Else
                            ItemEBT = False
                        End If


                        ' EBT rows of an EBT customer, and all rows of a tax-free customer, add
                        ' nothing to TotalTax.
                        If ifCustumerIsTaxFree = False And ItemEBT = False Then
                            If CompanyIncludeTax Then
                                TotalTax += Val(Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice") * dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")))
                            Else
                                TotalTax += Val(Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice") * dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax") + 1) - Val(Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice") * dtsAllTable.Tables(0).Rows(i).Item("Quantity"))))
                            End If
                        End If
                        If ifCustumerIsTaxFree = False Then
                            ' The unit price with tax and service is SalePrice * (1 + Services) *
                            ' (1 + Tax). For example, 10 * 1.1 * 1.15 = 12.65.
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = (Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1))
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Math.Round(Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1), 3) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                            ' The row total kept from this block is Quantity * SalePrice + TaxV -
                            ' DiscountV + ServicesV. For example, 2 * 10 + 3 - 1 + 2 = 24.
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * dtsAllTable.Tables(0).Rows(i).Item("SalePrice") + dtsAllTable.Tables(0).Rows(i).Item("TaxV") - dtsAllTable.Tables(0).Rows(i).Item("DiscountV") + dtsAllTable.Tables(0).Rows(i).Item("ServicesV")
                            ' For an EBT row of an EBT customer, tax is left out of both the unit
                            ' price and the row total.
                            If ItemEBT = True Then
                                dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = (Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1))
                                dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * dtsAllTable.Tables(0).Rows(i).Item("SalePrice") - dtsAllTable.Tables(0).Rows(i).Item("DiscountV") + dtsAllTable.Tables(0).Rows(i).Item("ServicesV")
                            End If
                            ' Every row with a non-null EBT value adds its untaxed, rounded total
                            ' here, whatever the customer's EBT status.
                            If Not IsDBNull(dtsAllTable.Tables(0).Rows(i).Item("EBT")) Then
                                CountEBTWithoutTax += Math.Round(dtsAllTable.Tables(0).Rows(i).Item("Quantity") * dtsAllTable.Tables(0).Rows(i).Item("SalePrice") - dtsAllTable.Tables(0).Rows(i).Item("DiscountV") + dtsAllTable.Tables(0).Rows(i).Item("ServicesV"), 3)
                            End If
                            ' For a non-EBT customer, TotalPriceWithEBT sums EBT rows without tax
                            ' and other rows with tax. For an EBT customer, TotalPriceInvoice sums
                            ' every row with its TaxV.
                            If CustEBT = False Then
                                If Not IsDBNull(dtsAllTable.Tables(0).Rows(i).Item("EBT")) Then
                                    TotalPriceWithEBT += Math.Round(dtsAllTable.Tables(0).Rows(i).Item("Quantity") * dtsAllTable.Tables(0).Rows(i).Item("SalePrice") - dtsAllTable.Tables(0).Rows(i).Item("DiscountV") + dtsAllTable.Tables(0).Rows(i).Item("ServicesV"), 3)
                                Else
                                    TotalPriceWithEBT += Math.Round(dtsAllTable.Tables(0).Rows(i).Item("Quantity") * dtsAllTable.Tables(0).Rows(i).Item("SalePrice") + dtsAllTable.Tables(0).Rows(i).Item("TaxV") - dtsAllTable.Tables(0).Rows(i).Item("DiscountV") + dtsAllTable.Tables(0).Rows(i).Item("ServicesV"), 3)
                                End If
                            Else
                                TotalPriceInvoice += Math.Round(dtsAllTable.Tables(0).Rows(i).Item("Quantity") * dtsAllTable.Tables(0).Rows(i).Item("SalePrice") + dtsAllTable.Tables(0).Rows(i).Item("TaxV") - dtsAllTable.Tables(0).Rows(i).Item("DiscountV") + dtsAllTable.Tables(0).Rows(i).Item("ServicesV"), 3)
                            End If
                        Else
                            ' For a tax-free customer, tax is dropped from the unit price. The row
                            ' total is SalePrice * (1 + Services) * Quantity minus DiscountV.
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = (Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1))
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = (Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))) - dtsAllTable.Tables(0).Rows(i).Item("DiscountV")
                        End If
                    End If ' end if offer

                    ' dTotalTax sums the stored TaxV amounts and feeds dTotalPrice, while
                    ' TotalTax, computed above from rates, is what lblTAXTOTAL shows.
                    dTotalTax += Val(dtsAllTable.Tables(0).Rows(i).Item("TaxV").ToString)
                    TotalService += Val(dtsAllTable.Tables(0).Rows(i).Item("ServicesV").ToString)
                    ' The items label ends up holding the total quantity, not the number of lines;
                    ' that count goes to lblNoOfItems.
                    lblCountOfItems.Text = Val(lblCountOfItems.Text) + Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))

                    'TotalPriceETB
                    If IIf(IsDBNull(dtsAllTable.Tables(0).Rows(i).Item("EBT")) = True, False, dtsAllTable.Tables(0).Rows(i).Item("EBT")) = True Then
                        ' Only rows whose EBT column is True count here, with DBNull treated as
                        ' False. They use the TotalPrice just written to the row and feed lbl_ETB
                        ' and lbl_totalETB.
                        TotalPriceETB += Math.Round(dtsAllTable.Tables(0).Rows(i).Item("TotalPrice"), 3)
                        countETB += Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                    End If
                Else
                    ' On a return, only rows with IsReplP1P2 set are recalculated and added to the
                    ' totals. Other rows add nothing to the subtotal, tax, service or item count.
                    If dtsAllTable.Tables(0).Rows(i).Item("IsReplP1P2") = True Then
                        If dtOffer.Rows.Count > 0 Then 'offer
                            Dim RemainPrice As Double = 0
                            Dim prvPrice As Double = 0
                            Dim OfferPriceQty As Double
                            Dim prvQty As Double
                            ' The bundle split and unit pricing mirror the sale path above,
                            ' including the integer-division example.
                            If dtOffer.Rows(0).Item("OfferQty").ToString <= dtsAllTable.Tables(0).Rows(i).Item("Quantity") Then
                                OfferPriceQty = ((Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) \ Val(dtOffer.Rows(0).Item("OfferQty").ToString)) * Val(dtOffer.Rows(0).Item("OfferQty").ToString))
                                prvQty = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) - OfferPriceQty

                                If OfferPriceQty > 0 Then

                                    If CompanyIncludeTax Then
                                        If SalePriceType = 1 Then
                                            prvPrice = (Val(dtOffer.Rows(0).Item("OfferPrice"))) / Val(dtOffer.Rows(0).Item("OfferQty")) / (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax").ToString) + 1)
                                        Else
                                            prvPrice = (Val(dtOffer.Rows(0).Item("OfferPrice"))) / Val(dtOffer.Rows(0).Item("OfferQty"))
                                        End If
                                    Else
                                        prvPrice = (Val(dtOffer.Rows(0).Item("OfferPrice"))) / Val(dtOffer.Rows(0).Item("OfferQty")) / (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax").ToString) + 1)
                                    End If

                                End If

                                If prvQty > 0 Then

                                    Dim newdtProduct As DataTable = POSBuissnes.Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i).Item("Barcode").ToString, variables.CompID, variables.LocalBranchNo).Tables(0)
                                    RemainPrice = newdtProduct.Rows(0).Item("P_Price1").ToString
                                End If

                                prvOfferQty = Val(dtOffer.Rows(0).Item("OfferQty").ToString)
                                prvOfferPrice = (Val(dtOffer.Rows(0).Item("OfferPrice")))

                            Else
                                prvPrice = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice"))
                                OfferPriceQty = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                            End If

                            dSubTotalMoney += prvPrice * OfferPriceQty + RemainPrice * prvQty
                            If CompanyIncludeTax = True Then
                                dTotalDiscountOnAllItem += dtsAllTable.Tables(0).Rows(i).Item("DiscountV")
                            Else
                                dTotalDiscountOnAllItem += dtsAllTable.Tables(0).Rows(i).Item("Quantity") * DiscounValue
                            End If

                            If ifCustumerIsTaxFree = False Then
                                If CompanyIncludeTax Then
                                    ' Unlike the sale path, returns with tax-inclusive prices take
                                    ' the row's stored TaxV rather than recomputing tax from the
                                    ' rate.
                                    TotalTax += dtsAllTable.Tables(0).Rows(i).Item("TaxV")
                                Else
                                    TotalTax += ((prvPrice * OfferPriceQty + RemainPrice * prvQty) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax") + 1) - (prvPrice * OfferPriceQty + RemainPrice * prvQty))
                                End If
                            End If

                        Else
                            dSubTotalMoney += Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice") * dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                            dTotalDiscountOnAllItem += dtsAllTable.Tables(0).Rows(i).Item("DiscountV")

                            If ifCustumerIsTaxFree = False Then
                                If CompanyIncludeTax Then
                                    TotalTax += dtsAllTable.Tables(0).Rows(i).Item("TaxV")
                                Else
                                    TotalTax += Val(Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice") * dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax") + 1) - Val(Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice") * dtsAllTable.Tables(0).Rows(i).Item("Quantity"))))
                                End If
                            End If

                            If ifCustumerIsTaxFree = False Then
                                dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = (Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1))
                                ' On this return path the row total is SalePrice * (1 + Services)
                                ' * Quantity * (1 + Tax), with no discount subtracted.
                                dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1)
                            Else
                                dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = (Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1))
                                dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                            End If
                        End If ' end if offer

                        ' These accumulators and the quantity count are only updated for
                        ' IsReplP1P2 rows.
                        dTotalTax += Val(dtsAllTable.Tables(0).Rows(i).Item("TaxV").ToString)
                        TotalService += Val(dtsAllTable.Tables(0).Rows(i).Item("ServicesV").ToString)
                        lblCountOfItems.Text = Val(lblCountOfItems.Text) + Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                    Else
                        ' Rows that carry a positive OfferQty are left untouched. Others get
                        ' TotalPrice refreshed, e.g. 10 * 1.1 * 2 * 1.15 = 25.3.
                        If Val(dtsAllTable.Tables(0).Rows(i).Item("OfferQty")) > 0 Then

                        Else
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = (Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1))
                        End If

                    End If
                End If  'end if return

            Next

            ' This label shows the number of cart lines, while lblCountOfItems holds the summed
            ' quantity.
            lblNoOfItems.Text = dtsAllTable.Tables(0).Rows.Count
            lbl_ETB.Text = countETB
            lbl_totalETB.Text = TotalPriceETB.ToString(FormatDecimals)
            ' The subtotal is passed through the FormatDecimals format here, so the subtotal label
            ' and dTotalPrice below use the formatted value rather than the raw sum.
            dSubTotalMoney = dSubTotalMoney.ToString(FormatDecimals)
            If InterfaceLanguage = InterfaceEnglish Then
                ' When bCompUnderTaxStatuse is False, the subtotal label includes dTotalTax and
                ' lblTAXTOTAL shows 0. When it is True, the subtotal excludes tax and the tax
                ' label shows TotalTax.
                If bCompUnderTaxStatuse = False Then
                    lblSubTotal.Text = (dSubTotalMoney + dTotalTax).ToString(FormatDecimals) + " " + MainCurrency
                Else
                    lblSubTotal.Text = dSubTotalMoney & " " & MainCurrency
                End If
            Else
                If bCompUnderTaxStatuse = False Then
                    lblSubTotal.Text = (dSubTotalMoney + dTotalTax).ToString(FormatDecimals)
                Else
                    lblSubTotal.Text = dSubTotalMoney
                End If
            End If
            Dim dNewTotal As Double = dSubTotalMoney - dTotalDiscountOnAllItem + TotalTax
            ' The payable total is subtotal - discount + service + dTotalTax, with the tax dropped
            ' for tax-free customers. For example, 100 - 5 + 10 + 15 = 120, or 105 when tax-free.
            dTotalPrice = (dSubTotalMoney - dTotalDiscountOnAllItem + TotalService) + IIf(ifCustumerIsTaxFree, 0, dTotalTax)
            If InterfaceLanguage = InterfaceEnglish Then
                If ReturnInvoice = False Then
                    ' In English the button carries a TOTAL or Return prefix; in other languages
                    ' the return wording comes from ChangeMessages("Return1").
                    btn_Total.Text = "TOTAL " + dTotalPrice.ToString(FormatDecimals)

                Else
                    btn_Total.Text = "Return " + dTotalPrice.ToString(FormatDecimals) + "  " + MainCurrency

                End If
            Else
                If ReturnInvoice = False Then
                    btn_Total.Text = dTotalPrice.ToString(FormatDecimals)
                Else
                    btn_Total.Text = dTotalPrice.ToString(FormatDecimals) + "   " & SharedFunction.ChangeMessages("Return1")
                End If
            End If
            mnsCash.Enabled = True
            If ReturnInvoice = False Then
                ' The discount button follows the first dtCashier row's AllowDiscounOperation
                ' value and is always off for returns.
                btn_Discount.Enabled = dtCashier.Rows(0).Item("AllowDiscounOperation")
            Else
                btn_Discount.Enabled = False
            End If

            If bCompUnderTaxStatuse = False Then
                lblTAXTOTAL.Text = 0
            Else
                lblTAXTOTAL.Text = TotalTax.ToString(FormatDecimals)
            End If
            ' A positive discount uses FormatDecimals; zero or negative uses "N1", one decimal
            ' place.
            If dTotalDiscountOnAllItem > 0 Then
                If InterfaceLanguage = InterfaceEnglish Then
                    lblDISCUNTTOTAL.Text = dTotalDiscountOnAllItem.ToString(FormatDecimals) & " " & MainCurrency
                Else
                    lblDISCUNTTOTAL.Text = dTotalDiscountOnAllItem.ToString(FormatDecimals)
                End If
            Else
                If InterfaceLanguage = InterfaceEnglish Then
                    lblDISCUNTTOTAL.Text = dTotalDiscountOnAllItem.ToString("N1") & " " & MainCurrency
                Else
                    lblDISCUNTTOTAL.Text = dTotalDiscountOnAllItem.ToString("N1")
                End If
            End If
            ' The service label follows the same rule as the discount: FormatDecimals when
            ' positive, otherwise "N1".
            If TotalService > 0 Then

                lblSERVICETOTAL.Text = TotalService.ToString(FormatDecimals)
            Else
                lblSERVICETOTAL.Text = TotalService.ToString("N1")
            End If
            For Indexrowx As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                ' Rows are numbered in descending order. With 3 rows, rows 0, 1 and 2 get IndexRow
                ' 3, 2 and 1.
                dtsAllTable.Tables(0).Rows(Indexrowx).Item("IndexRow") = dtsAllTable.Tables(0).Rows.Count - Indexrowx
            Next
            ' A nonzero TAXNEEW replaces the button text with the bare total to two decimals,
            ' dropping the prefix and currency set above.
            If Not TAXNEEW = 0 Then
                btn_Total.Text = dTotalPrice.ToString("0.00")
            End If
        Else
            ' With an empty cart, the discount state, the card amount charged and the displayed
            ' totals are reset, and the cash and discount actions are disabled.
            dTotalPrice = 0
            ' dCardCharged is zeroed together with the totals, so no card amount carries over to
            ' the next cart.
            dCardCharged = 0
            btn_Services.BackColor = Color.White

            dDiscounPerc = 0
            dDiscounValue = 0
            lblSubTotal.Text = "0.0"
            lblDISCUNTTOTAL.Text = "0.0"
            If InterfaceLanguage = InterfaceEnglish Then
                btn_Total.Text = SharedFunction.ChangeMessages("Total") & "   0.0 " & MainCurrency
            Else
                btn_Total.Text = "0.0" + "   " & SharedFunction.ChangeMessages("Total")
            End If
            lblSERVICETOTAL.Text = 0.0

            btn_Discount.Enabled = False
            mnsCash.Enabled = False
            dTotalDiscountOnAllItem = 0
            lblTAXTOTAL.Text = 0.0
            ' countETB and TotalPriceETB are still at their initial 0 here, so the EBT labels show
            ' zero.
            lbl_ETB.Text = countETB
            lbl_totalETB.Text = TotalPriceETB.ToString(FormatDecimals)
            ComboNameForFlaver = ""

        End If

        ' Failures while driving the customer screen are logged through WriteError with the
        ' current LineNo marker and are not rethrown.
        Try
            'if Display Custumer Screen
            If DisplayCustomerScreen = True Then
                ' With an empty cart, the order-information form is closed and released, and the
                ' advertising form is created and shown if it is not already open.
                If dtsAllTable.Tables(0).Rows.Count = 0 Then
                    Try
                        If Not IsNothing(ofrm_OrderInformation) Then
                            ' LineNo is set before each step, so the error log identifies which
                            ' step of the display handling failed.
                            POSBuissnes.PrintCrystalReport.LineNo = 2452
                            ofrm_OrderInformation.Close()
                            ofrm_OrderInformation = Nothing
                        End If
                    Catch ex As Exception

                    End Try

                    If IsNothing(obj_DisplayADV) = True Then
                        ' The advertising form receives the company name, two arrSetting entries
                        ' and lblChangeText, and immediately shows the current change amount.
                        obj_DisplayADV = New Frm_DisplayADV(CompName, arrSetting(62), arrSetting(81), lblChangeText)
                        obj_DisplayADV.Show()
                        obj_DisplayADV.ShowChange(lbl_ChangeValue.Text)
                    End If
                Else
                    ' When items exist, the advertising form's background video is cancelled and
                    ' the form is disposed, so the order-information form can take its place.
                    If Not IsNothing(obj_DisplayADV) Then
                        POSBuissnes.PrintCrystalReport.LineNo = 2463
                        obj_DisplayADV.Background_Video.CancelAsync()
                        obj_DisplayADV.Dispose()
                        obj_DisplayADV = Nothing
                    End If
                    POSBuissnes.PrintCrystalReport.LineNo = 24763

                    ' Resolution values 0 and 1 both open the same frm_OrderInformation1 form, and
                    ' only when none is open yet.
                    If OrderInformationResolution = 0 And IsNothing(ofrm_OrderInformation) = True Then
                        ofrm_OrderInformation = New frm_OrderInformation1(CompName)
                        ofrm_OrderInformation.Show()
                    ElseIf OrderInformationResolution = 1 And IsNothing(ofrm_OrderInformation) = True Then
                        ofrm_OrderInformation = New frm_OrderInformation1(CompName)
                        ofrm_OrderInformation.Show()
                    End If
                    ' The customer screen reads the label and button texts written above, so this
                    ' must run after the totals have been formatted.
                    ofrm_OrderInformation.setDataaSourceForGridView(dtsAllTable.Tables(0), SelectedRowIndex, lblSubTotal.Text, lblDISCUNTTOTAL.Text, lblTAXTOTAL.Text, lblSERVICETOTAL.Text, btn_Total.Text, cmdCustumerName.Text, lblInvoiceNumber.Text)
                End If
            End If


        Catch ex As Exception
            POSBuissnes.PrintCrystalReport.WriteError(ex.Message, POSBuissnes.PrintCrystalReport.LineNo, "MoneyRequierd", "")
        End Try
        ' Text is sent to the COM customer display only when that display is enabled and the board
        ' is connected.
        If EnableCustomerDisplayCOM1 And ConnectBoard = True Then
            SendTextToCOM()
        End If
        CB_SelectAll.Visible = False

        ' The barcode box is cleared for the next scan and the grid is refreshed to show the
        ' rewritten row values. Focus moves to the phone number when the call checkbox is ticked.
        tbBarCode.Clear()
        nformationOFOrdersGV.Refresh()
        If CallChBox.Checked = True Then
            PhoneNO.Focus()

        End If

    End Sub
End Class
