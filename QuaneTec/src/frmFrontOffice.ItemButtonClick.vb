' Adds the item behind a tapped dynamic button to the open order held in dtsAllTable.Tables(0),
' whose rows line up by index with the nformationOFOrdersGV grid. The handler first requires a
' chosen customer, and also a chosen car when bSysIsAutoRepair is set. Items whose flavour query
' qualifies go to GetTheFlavorsItemSize. For other items it loads the item details, applies an
' item offer or the active sale offer, and picks the price from the TypePrice tier, asking the
' cashier for a price when that price is zero. It then inserts a new row at the top of the table;
' if that Try throws, the Catch branch updates the matching existing row instead. It works on
' shared form state such as QtyInBuffer, TaxValue, DiscounValue, ServiceValue, PointCounter and
' SelectedRowIndex, and most paths end by calling MoneyRequired.
Imports System.Data.SqlClient
Imports ValroNex.Database
Imports System.Drawing.Imaging
Imports System.Net.Mail
Imports System.Drawing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.ComponentModel
Imports POSBuissnes
Imports System.Management
Imports System.Drawing.Design
Imports System.Linq
Imports System.Runtime.Remoting.Contexts
Imports WebEye.Controls.WinForms.WebCameraControl
Imports Newtonsoft.Json
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports Message
Imports Newtonsoft.Json.Linq
Imports System.Data.Odbc
Imports QuaneTec.modGame
Imports QuaneTec.frmFrontOffice


Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

#Region "Button Type of Items"
    ''' <summary>
    ''' The sender must be a Button whose Name has a three-character prefix before the item ID, so a
    ''' Name of "XYZ57" gives item "57". Nothing happens unless the customer combo has text and
    ''' isClick is True.
    ''' </summary>
    Private Sub DynamicButtonItems_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' With an empty customer name the handler shows the localized message and returns before
        ' any form state changes.
        If cmdCustumerName.Text = "" Then
            Dim frm As New frm_Msg(SharedFunction.ChangeMessages("PleaseChooseCustomer"), False, 0)
            frm.ShowDialog()
            frm.Dispose()
            Exit Sub
        End If
        ' When isClick is False the whole body is skipped, including the reset of the quantity
        ' buffer at the end.
        If isClick Then
            Dim dScaleQty As Double = 0
            IsStart = True
            ' On auto-repair systems a failed car check ends the tap before the per-tap flags
            ' below are reset.
            If bSysIsAutoRepair Then
                Dim result As Boolean = CheckIfSelectCarOfCustomer()
                If result = False Then Exit Sub
            End If


            ' These flags describe only the current tap: tier 3 replacement sets IsReplacePrice
            ' and ProductPrice2, and a manual price sets IsZeroPrice. Clearing them here stops the
            ' previous item's values from reaching this row.
            IsReplacePrice = False : ProductPrice2 = 0 : IsZeroPrice = False

            Dim btn As New System.Windows.Forms.Button
            btn = sender
            ' Substring(3) drops the three-character prefix of the button name. A Name shorter
            ' than three characters makes it throw.
            Dim strItemID As String = btn.Name.Substring(3)

            Dim orderItemTotal As Double = 0
            btn.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            ' arrSetting(66) is converted to an Integer ARGB value for the button's text colour.
            btn.ForeColor = Color.FromArgb(arrSetting(66).ToString)

            Dim dtUnitsItem As New DataTable

            ' The code reads row 0 of this result without a count check, so the query is expected
            ' to return one row for any item.
            dtUnitsItem = POSBuissnes.Rest.Get_CountOfFlavorsItem(strItemID, True, CompID, LocalBranchNo)
            Dim bFreshItem As Boolean = False

            ' bFreshItem is True only when Count_Item > 1 and either CountOfAnotherItem > 0 or
            ' SumOfTotalItemCost is non-null and > 0. Example: Count_Item 3, CountOfAnotherItem 0,
            ' SumOfTotalItemCost 12.5 gives the flavour path. Count_Item 1 always gives the plain
            ' path.
            If dtUnitsItem.Rows(0)("Count_Item") > 1 Then
                If dtUnitsItem.Rows(0)("CountOfAnotherItem") > 0 Then
                    bFreshItem = True
                Else
                    If dtUnitsItem.Rows(0)("SumOfTotalItemCost").Equals(DBNull.Value) Then
                    Else
                        If dtUnitsItem.Rows(0)("SumOfTotalItemCost") > 0 Then
                            bFreshItem = True
                        Else
                        End If
                    End If

                End If
            End If
            ' When ParmaceStr is 1, an item whose current quantity is zero or below is not added.
            ' The item panel is cleared and refilled by CreateItemOfAlterAndAddToPanel, and the
            ' handler returns without touching the order or the quantity buffer.
            If ParmaceStr = 1 Then
                Dim dtHaveQuantity As DataTable
                dtHaveQuantity = oReset.dtGetItemsInformation(nButtonGroupID, strItemID, CompID, LocalBranchNo)
                If dtHaveQuantity(0)("Col_CurrentQntyItem") <= 0 Then
                    itemOfGroupPNL.Controls.Clear()
                    CreateItemOfAlterAndAddToPanel(strItemID)
                    Exit Sub
                End If
            End If
            ' On the flavour path sItemName takes the button caption before GetTheFlavorsItemSize
            ' runs. No order row is built in this handler for that path.
            If bFreshItem = True Then
                sItemName = btn.Text
                GetTheFlavorsItemSize(strItemID)
            Else

                Dim ItemDetails As DataTable
                ' This is the same query as the stock check above. Row 0 holds the prices, tax,
                ' discount, service and cost used for the rest of the method.
                ItemDetails = oReset.dtGetItemsInformation(nButtonGroupID, strItemID, CompID, LocalBranchNo)
                Dim dtOffers As New DataTable
                ' For every customer except value 1, CustIsTrue is cleared and GetSubCatForBarcode
                ' is given the item barcode. If it sets CustIsTrue, the tap ends here.
                If cmdCustumerName.SelectedValue <> 1 Then
                    CustIsTrue = False
                    GetSubCatForBarcode(ItemDetails.Rows(0)("P_Barcode"))
                    If CustIsTrue = True Then
                        Exit Sub

                    End If
                End If
                ' A failed offer query is ignored. dtOffers then stays the empty table created
                ' above, so its row count is 0 and the sale-offer branch runs.
                Try
                    dtOffers = POSBuissnes.Offer.SelectOfferForItemNew(strItemID, CompID, LocalBranchNo)
                Catch ex As Exception

                End Try

                ' Only an item offer with ChoseItems "True" and OfferQty exactly 1 changes the
                ' price now. It overwrites P_Price1 in the in-memory details row with OfferPrice.
                ' Offers for several units are priced only in the Catch branch further down.
                If dtOffers.Rows.Count > 0 Then
                    If dtOffers.Rows(0)("ChoseItems").ToString = "True" Then
                        If CDbl(dtOffers.Rows(0)("OfferQty").ToString) = 1 Then
                            ItemDetails.Rows(0)("P_Price1") = dtOffers.Rows(0)("OfferPrice")
                            ' For customer value 1 the tier is forced to 1 so the overwritten
                            ' P_Price1 is the price used. Other customers keep their current tier.
                            If cmdCustumerName.SelectedValue = 1 Then TypePrice = 1
                            prvOfferQty = 1
                            prvOfferPrice = dtOffers.Rows(0)("OfferPrice")
                        End If

                    End If

                Else

                    Try
                        dtOffers = POSBuissnes.Offer.SelectActiveSaleOffer(CompID, LocalBranchNo)
                    Catch ex As Exception
                    End Try
                    If dtOffers.Rows.Count > 0 Then
                        ' An active sale offer switches the tier to 2. Only a single-unit item offer
                        ' for customer 1 resets TypePrice, so other later taps also use tier 2.
                        TypePrice = 2

                        prvOfferQty = 1
                        ' prvOfferQty and prvOfferPrice are later copied into the new row's
                        ' OfferQty and OfferPrice columns.
                        prvOfferPrice = ItemDetails.Rows(0)("P_Price2")

                    Else
                        ' With no item offer and no sale offer, the row records no offer.
                        prvOfferQty = 0
                        prvOfferPrice = 0
                    End If

                End If

                Dim Rows As DataRow
                ' NewRow only creates a detached row with the order table's columns. It joins the
                ' table when InsertAt runs below.
                Rows = dtsAllTable.Tables(0).NewRow

                ' ProductPrice is form-level, so a TypePrice other than 1, 2 or 3 leaves the price
                ' from the previous tap in place.
                If TypePrice = 1 Then
                    ProductPrice = ItemDetails(0)("P_Price1")
                ElseIf TypePrice = 2 Then
                    ProductPrice = ItemDetails(0)("P_Price2")
                ElseIf TypePrice = 3 Then
                    ' With ReplaceP1P2 set, P_Price3 is replaced by INumber and SaleProduct
                    ' becomes INumber × (1 − P_Discount) × (1 + P_Services). Example: INumber 10,
                    ' discount 0.1, services 0.05 gives 10 × 0.9 × 1.05 = 9.45.
                    If ReplaceP1P2 Then
                        Dim dt1 As New DataTable
                        Try
                            dt1 = POSBuissnes.Product.GetEncryptProducts(ItemDetails.Rows(0)("P_ID").ToString)
                            If dt1.Rows.Count > 0 Then
                                ItemDetails.Rows(0)("P_Price3") = dt1.Rows(0)("INumber")

                                ItemDetails.Rows(0)("SaleProduct") = Val(dt1.Rows(0)("INumber")) * (1 - Val(ItemDetails.Rows(0)("P_Discount").ToString)) * (1 + Val(ItemDetails.Rows(0)("P_Services").ToString))


                            End If

                        Catch ex As Exception
                            ' A failure is only shown to the cashier. ProductPrice is still read
                            ' from P_Price3 below, unchanged in that case.
                            Dim frm As New frm_Msg(Err.Description, False, 0)
                            frm.ShowDialog()
                            frm.Dispose()
                        End Try
                        ProductPrice = ItemDetails(0)("P_Price3")
                        ' ProductPrice2 keeps the tier-1 price for the P2 column, and
                        ' IsReplacePrice later makes TaxV zero for this row.
                        ProductPrice2 = ItemDetails(0)("P_Price1")
                        IsReplacePrice = True
                    Else
                        ProductPrice = ItemDetails(0)("P_Price3")

                    End If

                End If

                ' A zero price needs the cashier to enter one. Before the dialog opens, the loop
                ' looks for an order row with the same description (Arabic or English, by
                ' InterfaceLanguage), barcode, tier and SalePrice equal to the current
                ' ProductPrice.
                If Val(ProductPrice) = 0 Then

                    Dim IsExist As Boolean = False
                    Dim rowindex As Integer = 0
                    For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                        If InterfaceLanguage = InterfaceArabic Then
                            If dtsAllTable.Tables(0).Rows(i)("ItemName") = ItemDetails(0)("P_ADesc") _
                          AndAlso dtsAllTable.Tables(0).Rows(i)("Barcode") = ItemDetails(0)("P_Barcode") _
                          AndAlso dtsAllTable.Tables(0).Rows(i)("Price_Type") = TypePrice _
                          AndAlso dtsAllTable.Tables(0).Rows(i)("SalePrice") = ProductPrice Then
                                ProductPrice = dtsAllTable.Tables(0).Rows(i)("SalePrice")
                                IsExist = True
                                rowindex = i
                                ' Grid row i is selected directly, which relies on grid rows and
                                ' table rows sharing the same index.
                                nformationOFOrdersGV.Rows(i).Selected = True
                                Exit For
                            End If

                        Else

                            If dtsAllTable.Tables(0).Rows(i)("ItemName") = ItemDetails(0)("P_EDesc") _
                                            AndAlso dtsAllTable.Tables(0).Rows(i)("Barcode") = ItemDetails(0)("P_Barcode") _
                                            AndAlso dtsAllTable.Tables(0).Rows(i)("Price_Type") = TypePrice _
                                            AndAlso dtsAllTable.Tables(0).Rows(i)("SalePrice") = ProductPrice Then
                                ProductPrice = dtsAllTable.Tables(0).Rows(i)("SalePrice")
                                IsExist = True
                                rowindex = i
                                nformationOFOrdersGV.Rows(i).Selected = True
                                Exit For
                            End If
                        End If


                    Next

                    ' With no match, a new row will be built. A value of zero or less ends the tap
                    ' after MoneyRequired, with no row added. A value over 99999 is rejected with
                    ' a message and the dialog opens again.
                    If IsExist = False Then

                        While True
                            Using frmtype As New frm_EnterPrice

                                CheckPrice2()
                                frmtype.ShowDialog()
                                ' PadLeft only makes the text at least two characters long. The
                                ' comparisons below convert that string to a number.
                                Dim ParamToSearchOfQty As String = frmtype.returnVlue.ToString.PadLeft(2, "0")
                                If ParamToSearchOfQty > 0 Then

                                    If ParamToSearchOfQty > 99999 Then
                                        Dim frm As New frm_Msg(SharedFunction.ChangeMessages("Youhaveenteredbarcodeinsteadofthesaleprice"), False, 0)
                                        frm.ShowDialog()
                                        frm.Dispose()
                                        Continue While
                                    End If
                                    ' When PricesOfItemPreTax is 1, the entered value gets tax
                                    ' added and is then divided by (1 − discount). Example: 100,
                                    ' tax 0.15, discount 0.2 gives 115 / 0.8 = 143.75. IsZeroPrice
                                    ' then divides by 1.15 further down, so SalePrice becomes 125.
                                    If PricesOfItemPreTax = 1 Then
                                        ProductPrice = ParamToSearchOfQty * (1 + ItemDetails(0)("P_Tax"))
                                    Else
                                        ProductPrice = ParamToSearchOfQty
                                    End If

                                    ' This divides by (1 − P_Discount) whichever branch ran, so a
                                    ' discount of 1 makes the divisor zero.
                                    ProductPrice = ProductPrice / (1 - ItemDetails(0)("P_Discount"))

                                    IsZeroPrice = True
                                Else
                                    MoneyRequired()
                                    tbBarCode.Focus()
                                    Exit Sub

                                End If

                                frmtype.Dispose()
                            End Using
                            Exit While
                        End While
                    Else
                        ' With a matching row, the entered amount is treated as including tax,
                        ' discount and service, and all three are removed. Example: 126.5 with tax
                        ' 0.15, discount 0 and services 0.1 gives 110, then 110, then 100.
                        While True
                            Using frmtype As New frm_EnterPrice

                                frmtype.ShowDialog()
                                Dim ParamToSearchOfQty As String = frmtype.returnVlue.ToString
                                If ParamToSearchOfQty > 0 Then

                                    If ParamToSearchOfQty > 99999 Then
                                        Dim frm As New frm_Msg(SharedFunction.ChangeMessages("Youhaveenteredbarcodeinsteadofthesaleprice"), False, 0)
                                        frm.ShowDialog()
                                        frm.Dispose()
                                        Continue While
                                    End If
                                    ProductPrice = ParamToSearchOfQty / (1 + ItemDetails(0)("P_Tax"))
                                    ProductPrice = ProductPrice / (1 - ItemDetails(0)("P_Discount"))

                                    ProductPrice = ProductPrice / (1 + ItemDetails(0)("P_Services"))
                                Else
                                    MoneyRequired()
                                    tbBarCode.Focus()
                                    Exit Sub

                                End If

                                frmtype.Dispose()
                            End Using
                            Exit While
                        End While
                        ' The service percentage and the ServicesV value are used only when nR_ID
                        ' is not -1; otherwise both are zero, here and in every branch below.
                        DiscounPerc = ItemDetails(0)("P_Discount")
                        If nR_ID <> -1 Then
                            ServicePerc = ItemDetails(0)("P_Services")
                        Else
                            ServicePerc = 0
                        End If
                        TaxPerc = ItemDetails(0)("P_Tax")
                        ' Each manual price is added to the matching row's SalePrice, so repeated
                        ' entries for one zero-priced item add up in one row. For example, 100
                        ' entered on a row holding 50 gives 150.
                        ProductPrice = dtsAllTable.Tables(0).Rows(rowindex)("SalePrice") + ProductPrice
                        dtsAllTable.Tables(0).Rows(rowindex)("SalePrice") = ProductPrice
                        dtsAllTable.Tables(0).Rows(rowindex)("P2") = ProductPrice2
                        dtsAllTable.Tables(0).Rows(rowindex)("IsReplP1P2") = IsReplacePrice
                        sItemName = dtsAllTable.Tables(0).Rows(rowindex)("ItemName")
                        dtsAllTable.Tables(0).Rows(rowindex)("Tax") = TaxPerc

                        dtsAllTable.Tables(0).Rows(rowindex)("Discount") = DiscounPerc
                        dtsAllTable.Tables(0).Rows(rowindex)("Services") = ServicePerc
                        dtsAllTable.Tables(0).Rows(rowindex)("DiscountV") = DiscounValue
                        sItemName = dtsAllTable.Tables(0).Rows(rowindex)("ItemName")

                        dtsAllTable.Tables(0).Rows(rowindex)("Unit_No") = ItemDetails(0)("P_Unit_No")
                        dtsAllTable.Tables(0).Rows(rowindex)("SalePrice") = ProductPrice

                        If nR_ID <> -1 Then
                            dtsAllTable.Tables(0).Rows(rowindex)("ServicesV") = ServiceValue
                        Else
                            dtsAllTable.Tables(0).Rows(rowindex)("ServicesV") = 0
                        End If
                        dtsAllTable.Tables(0).Rows(rowindex)("Barcode") = ItemDetails(0)("P_Barcode")

                        ' TaxV uses the buffered quantity, or 1 when QtyInBuffer is empty. In the
                        ' replace-price branch it is set to zero instead.
                        dtsAllTable.Tables(0).Rows(rowindex)("TaxV") = TaxValue * IIf(QtyInBuffer = "", 1, QtyInBuffer)

                        If IsReplacePrice Then

                            dtsAllTable.Tables(0).Rows(rowindex)("TaxV") = 0

                            ' Here DiscounValue is subtracted once, while ServiceValue is
                            ' multiplied by the buffered quantity.
                            dtsAllTable.Tables(0).Rows(rowindex)("TotalPrice") = ProductPrice - DiscounValue + (ServiceValue * IIf(QtyInBuffer = "", 1, QtyInBuffer))
                            dtsAllTable.Tables(0).Rows(rowindex)("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                        Else
                            dtsAllTable.Tables(0).Rows(rowindex)("TaxV") = TaxValue * IIf(QtyInBuffer = "", 1, QtyInBuffer)
                            dtsAllTable.Tables(0).Rows(rowindex)("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue

                        End If

                        ' The row's quantity becomes the buffered quantity, not the old quantity
                        ' plus the new one.
                        dtsAllTable.Tables(0).Rows(rowindex)("Quantity") = IIf(QtyInBuffer = "", 1, QtyInBuffer)
                        dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(rowindex)("SalePrice")

                        dtsAllTable.Tables(0).Rows(rowindex)("P_ID") = strItemID
                        dtsAllTable.Tables(0).Rows(rowindex)("G_ID") = nButtonGroupID
                        dtsAllTable.Tables(0).Rows(rowindex)("Price_Type") = TypePrice
                        ' Cost rules: a null cost gives 0 (flag "1"). A company without included
                        ' tax adds tax to the cost (flag "2"). With included tax and SalePriceType
                        ' 1, tax is also added (flag "3"); otherwise the raw cost is used (flag
                        ' "4"). Example: cost 40, tax 0.15 gives 46.
                        If ItemDetails(0)("P_Cost").Equals(DBNull.Value) Then
                            CheckCostFlag = "1"
                            dtsAllTable.Tables(0).Rows(rowindex)("P_Cost") = 0

                        Else
                            If CompanyIncludeTax = False Then
                                CheckCostFlag = "2"

                                dtsAllTable.Tables(0).Rows(rowindex)("P_Cost") = ItemDetails(0)("P_Cost") * (1 + ItemDetails(0)("P_Tax"))
                            Else
                                If SalePriceType = 1 Then

                                    CheckCostFlag = "3"
                                    dtsAllTable.Tables(0).Rows(rowindex)("P_Cost") = ItemDetails(0)("P_Cost") * (1 + ItemDetails(0)("P_Tax"))
                                Else
                                    CheckCostFlag = "4"
                                    dtsAllTable.Tables(0).Rows(rowindex)("P_Cost") = ItemDetails(0)("P_Cost")

                                End If
                            End If

                            ' When the sale price is below that cost, the cost is reloaded from
                            ' row 0 of dtGetProductBarcodeByID22 for the row's item.
                            If dtsAllTable.Tables(0).Rows(rowindex)("SalePrice") < dtsAllTable.Tables(0).Rows(rowindex)("P_Cost") Then
                                Dim dt As DataTable
                                dt = POSBuissnes.Product.dtGetProductBarcodeByID22(dtsAllTable.Tables(0).Rows(rowindex)("P_ID"), CompID, LocalBranchNo)
                                dtsAllTable.Tables(0).Rows(rowindex)("P_Cost") = dt.Rows(0)("P_Cost")


                            End If

                        End If

                        ' This path returns early, so the cleanup at the end of the handler does
                        ' not run: the quantity buffer, its label and the hidden combos keep their
                        ' state.
                        SelectedRowIndex = rowindex
                        nformationOFOrdersGV.Rows(rowindex).Selected = True
                        MoneyRequired()

                        tbBarCode.Focus()
                        Exit Sub
                    End If
                End If

                ' From here the new row is built. DiscounPerc, DiscounValue, TaxValue and
                ' ServiceValue are not calculated in this path; their current form-level values
                ' are used as they stand.
                If nR_ID <> -1 Then
                    ServicePerc = ItemDetails(0)("P_Services")
                Else
                    ServicePerc = 0
                End If
                TaxPerc = ItemDetails(0)("P_Tax")

                If InterfaceLanguage = InterfaceArabic Then
                    Rows("ItemName") = ItemDetails(0)("P_ADesc")
                Else
                    Rows("ItemName") = ItemDetails(0)("P_EDesc")
                End If

                Rows("Tax") = TaxPerc
                Rows("Discount") = DiscounPerc
                Rows("Services") = ServicePerc
                Rows("P2") = ProductPrice2
                Rows("IsReplP1P2") = IsReplacePrice
                Rows("DiscountV") = DiscounValue


                sItemName = Rows("ItemName")

                Rows("Unit_No") = ItemDetails(0)("P_Unit_No")

                ' Rows whose name starts with "Co_" clear bEnableChangeDiscount; all others set
                ' it.
                If Rows("ItemName").ToString.StartsWith("Co_") Then
                    bEnableChangeDiscount = False
                Else
                    bEnableChangeDiscount = True
                End If
                ' A manual price was raised by the tax or discount factors above. Dividing by (1 +
                ' tax) here gives the stored SalePrice, for example 143.75 / 1.15 = 125.
                If IsZeroPrice Then
                    ProductPrice = ProductPrice / (TaxPerc + 1)
                End If
                Rows("SalePrice") = ProductPrice

                If nR_ID <> -1 Then
                    Rows("ServicesV") = ServiceValue
                Else
                    Rows("ServicesV") = 0
                End If
                Rows("Barcode") = ItemDetails(0)("P_Barcode")
                ' With a replaced price, TaxV is zero and only ServiceValue is multiplied by the
                ' quantity. Otherwise every per-unit amount is multiplied. Example: price 10,
                ' TaxValue 1.5, DiscounValue 1, ServiceValue 0.5, quantity 3 gives unit 11, total
                ' 33 and TaxV 4.5.
                If IsReplacePrice Then


                    Rows("TaxV") = 0
                    Rows("TotalPrice") = ProductPrice - DiscounValue + (ServiceValue * IIf(QtyInBuffer = "", 1, QtyInBuffer))
                    Rows("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                Else
                    Rows("TaxV") = TaxValue * IIf(QtyInBuffer = "", 1, QtyInBuffer)
                    Rows("TotalPrice") = (ProductPrice + TaxValue - DiscounValue + ServiceValue) * IIf(QtyInBuffer = "", 1, QtyInBuffer)
                    Rows("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                End If

                Try

                    ' When the scale is active, items whose barcode starts with "21" take their
                    ' quantity from the scale. A live weight is used once and the display is
                    ' reset. A "0.00" display falls back to the buffer. A non-zero display with
                    ' ScaleWeight 0 ends the tap without adding the row.
                    If IsScaleActive = True And Mid(Rows("Barcode"), 1, 2) = "21" Then
                        If TxtScale.Text <> "0.00" And ScaleWeight <> 0 Then
                            Rows("Quantity") = ScaleWeight
                            ' dScaleQty is kept so that the Catch branch can set a matching row's
                            ' quantity to this weight instead of adding to it.
                            dScaleQty = ScaleWeight
                            ScaleWeight = 0
                            TxtScale.Text = "0.00"
                            TxtScale.ForeColor = Drawing.Color.Black
                        ElseIf TxtScale.Text = "0.00" Then
                            TxtScale.Text = "0.00"
                            ScaleWeight = 0
                            TxtScale.ForeColor = Drawing.Color.Black
                            Rows("Quantity") = IIf(QtyInBuffer = "", 1, QtyInBuffer)
                            dScaleQty = Rows("Quantity")

                        Else
                            Exit Sub
                        End If

                    Else

                        Rows("Quantity") = IIf(QtyInBuffer = "", 1, QtyInBuffer)
                    End If
                Catch ex As Exception
                    ' Errors in the quantity step are only shown in a message box, and the row
                    ' continues to be built after it.
                    MsgBox("buttom click" + ex.Message)
                End Try

                ' When arrSetting(137) and arrSetting(221) are both set and the item has P_Points
                ' above zero, PointCounter grows by the row quantity. For example, a quantity of 2
                ' adds 2.
                If arrSetting(137) Then
                    If arrSetting(221) Then
                        If ItemDetails(0)("P_Points") > 0 Then
                            PointCounter = PointCounter + Rows("Quantity")
                        End If

                    End If

                End If
                ' For customers other than value 1, a PointCounter above arrSetting(207) turns
                ' this row into one free unit. Every money field becomes 0.0001, " (FREE) " is
                ' appended to the name, and the counter restarts at 0. With a threshold of 10, a
                ' count of 11 triggers it and 10 does not.
                If cmdCustumerName.SelectedValue <> 1 Then
                    If PointCounter > 0 Then
                        If PointCounter > CInt(arrSetting(207)) Then
                            PointCounter = 0
                            Rows("Quantity") = 1
                            Rows("TotalPrice") = 0.0001
                            Rows("UnitPriceWithTDS") = 0.0001
                            Rows("SalePrice") = 0.0001
                            Rows("TaxV") = 0.0001
                            Rows("Tax") = 0.0001
                            Rows("ServicesV") = 0.0001
                            Rows("ItemName") = Rows("ItemName") & " (FREE) "
                            ofrm_OrderInformation.IsVisible = True
                            ofrm_OrderInformation.setimagePayed(True)

                        End If

                    End If
                End If

                dMaxDiscountForSelectedItem = Rows("SalePrice")
                Rows("P_ID") = strItemID
                Rows("G_ID") = nButtonGroupID
                Rows("Price_Type") = TypePrice
                If ItemDetails(0)("P_Cost").Equals(DBNull.Value) Then

                    Rows("P_Cost") = 0

                Else
                    Rows("P_Cost") = ItemDetails(0)("P_Cost")

                End If
                ' IndexRow is one more than the IndexRow of the table row at the grid's last
                ' index. This relies on the grid and the table having the same count; an empty
                ' grid gives 1.
                If nformationOFOrdersGV.Rows.Count > 0 Then
                    Rows("IndexRow") = dtsAllTable.Tables(0).Rows(nformationOFOrdersGV.Rows.Count - 1)("IndexRow") + 1
                Else
                    Rows("IndexRow") = 1
                End If
                Rows("OfferQty") = prvOfferQty
                Rows("OfferPrice") = prvOfferPrice

                Dim bIsExist As Boolean = False
                Dim nRowindex As Integer = 0
                SelectedRowIndex = 0
                If ItemDetails(0)("P_Current_Qnty").Equals(DBNull.Value) Then
                    Rows("P_Current_Qnty") = 0
                Else
                    ' The current stock is stored as text in "0.0" format.
                    Rows("P_Current_Qnty") = Format(ItemDetails(0)("P_Current_Qnty"), "0.0")

                End If
                Rows("EBT") = ItemDetails(0)("EBT")
                ' Rows already in the order with the same barcode are found by a filter
                ' expression. When there is one, the first match has its IndexRow set to "0"
                ' before the new row goes in at position 0, so the newest entry is always first.
                Dim rowArray As DataRow() = dtsAllTable.Tables(0).Select("Barcode='" + ItemDetails(0)("P_Barcode").ToString + "'")
                Try
                    If rowArray.Length > 0 Then
                        rowArray(0)("IndexRow") = "0"
                    End If
                    dtsAllTable.Tables(0).Rows.InsertAt(Rows, 0)
                    ' CheckLessLimitOfRequest receives the stock left after this quantity, the
                    ' minimum stock and the Arabic name. Example: stock 5, quantity 2, minimum 4
                    ' passes 3 and 4.
                    CheckLessLimitOfRequest(ItemDetails(0)("P_Current_Qnty") - Rows("Quantity"), ItemDetails(0)("P_Min_Qnty"), ItemDetails(0)("P_ADesc"))

                Catch ex As Exception

                    ' This runs only if the insert or the stock check above threw. It updates the
                    ' matching existing row instead of adding one. If the offer query fails here,
                    ' dtOffers keeps its earlier contents.
                    Try
                        dtOffers = POSBuissnes.Offer.SelectOfferForItemNew(strItemID, CompID, LocalBranchNo)
                    Catch
                    End Try

                    ' With an item offer, the matching row (same name, barcode and tier) gains the
                    ' buffered quantity. Full offer bundles are priced at OfferPrice / OfferQty
                    ' per unit, and the leftover units at the product's P_Price1.
                    If dtOffers.Rows.Count > 0 Then
                        If dtOffers.Rows(0)("ChoseItems").ToString = "True" Then
                            For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                Dim PriceOfferItem As Double = 0
                                Dim encryptNumberPrice As Double = 0
                                If dtsAllTable.Tables(0).Rows(i)("ItemName") = sItemName _
                                        AndAlso dtsAllTable.Tables(0).Rows(i)("Barcode") = ItemDetails(0)("P_Barcode") _
                                        AndAlso dtsAllTable.Tables(0).Rows(i)("Price_Type") = TypePrice Then

                                    dtsAllTable.Tables(0).Rows(i)("Quantity") = dtsAllTable.Tables(0).Rows(i)("Quantity") + IIf(QtyInBuffer = "", 1, QtyInBuffer)
                                    Dim quantityOfBase As Integer
                                    Dim RemainingQty As Integer
                                    If dtOffers.Rows(0)("OfferQty").ToString <= dtsAllTable.Tables(0).Rows(i)("Quantity") Then
                                        ' Example: quantity 7 and OfferQty 3 give 7 \ 3 × 3 = 6
                                        ' bundle units and 1 leftover unit.
                                        quantityOfBase = (Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) \ Val(dtOffers.Rows(0)("OfferQty").ToString)) * Val(dtOffers.Rows(0)("OfferQty").ToString)
                                        RemainingQty = Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) - quantityOfBase

                                        If quantityOfBase > 0 Then
                                            ' The per-unit offer price has tax removed, except
                                            ' when the company includes tax and SalePriceType is
                                            ' not 1. Example: OfferPrice 30, OfferQty 3, tax 0.15
                                            ' gives 10 / 1.15 ≈ 8.70.
                                            If CompanyIncludeTax = True Then
                                                If SalePriceType = 1 Then
                                                    PriceOfferItem = Val(dtOffers.Rows(0)("OfferPrice")) / Val(dtOffers.Rows(0)("OfferQty")) / (Val(dtsAllTable.Tables(0).Rows(i)("Tax").ToString) + 1)
                                                Else
                                                    PriceOfferItem = Val(dtOffers.Rows(0)("OfferPrice")) / Val(dtOffers.Rows(0)("OfferQty"))
                                                End If

                                            Else
                                                PriceOfferItem = Val(dtOffers.Rows(0)("OfferPrice")) / Val(dtOffers.Rows(0)("OfferQty")) / (Val(dtsAllTable.Tables(0).Rows(i)("Tax").ToString) + 1)
                                            End If

                                        End If
                                        If RemainingQty > 0 Then
                                            ' Leftover units are priced at P_Price1 from row 0 of
                                            ' the product looked up by the row's barcode.
                                            Dim dt As DataTable = POSBuissnes.Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i)("Barcode").ToString, CompID, LocalBranchNo).Tables(0)
                                            encryptNumberPrice = dt.Rows(0)("P_Price1").ToString

                                        End If


                                        prvOfferQty = Val(dtOffers.Rows(0)("OfferQty").ToString)
                                        prvOfferPrice = Val(dtOffers.Rows(0)("OfferPrice"))
                                    Else
                                        ' Below the offer quantity, every unit uses the row's
                                        ' SalePrice. The leftover price stays 0, and prvOfferQty
                                        ' and prvOfferPrice keep their earlier values.
                                        PriceOfferItem = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice"))
                                        quantityOfBase = Val(dtsAllTable.Tables(0).Rows(i)("Quantity"))
                                    End If

                                    DiscounPerc = dtsAllTable.Tables(0).Rows(i)("Discount")
                                    If nR_ID <> -1 Then
                                        ServicePerc = dtsAllTable.Tables(0).Rows(i)("Services")
                                    Else
                                        ServicePerc = 0
                                    End If
                                    TaxPerc = dtsAllTable.Tables(0).Rows(i)("Tax")

                                    If IsReplacePrice Then


                                        ' With a replaced price, the total is the bundle amount
                                        ' plus the leftover amount, minus DiscounValue and plus
                                        ' ServiceValue, neither multiplied by the quantity.
                                        Rows("TotalPrice") = (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) - DiscounValue + ServiceValue
                                        Rows("UnitPriceWithTDS") = ProductPrice

                                        dtsAllTable.Tables(0).Rows(i)("TaxV") = 0
                                    Else
                                        ' Let B be the bundle amount plus the leftover amount. The
                                        ' expression reduces to B × (1 + tax − discount +
                                        ' service). Example: B 100, tax 0.15, discount 0.1,
                                        ' service 0.05 gives 110, with TaxV = 15.
                                        Rows("TotalPrice") = (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) + (((PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) * (TaxPerc + 1) _
                                                    - (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty))) - (((PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) * (DiscounPerc + 1) _
                                                    - (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty))) + (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) * (ServicePerc + 1) - (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty)

                                        Rows("UnitPriceWithTDS") = ProductPrice * (1 + TaxPerc)

                                        dtsAllTable.Tables(0).Rows(i)("TaxV") = ((PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) * (1 + TaxPerc) _
                                                    - (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty))
                                    End If
                                    ' dMaxDiscountForSelectedItem uses the same reduced expression
                                    ' as the total without a replaced price, whichever branch ran.
                                    dMaxDiscountForSelectedItem = PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty + ((PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) * (TaxPerc + 1) _
                                                   - (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty)) - (((PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) * (DiscounPerc + 1) _
                                                   - (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty))) + (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty) * (ServicePerc + 1) - (PriceOfferItem * quantityOfBase + encryptNumberPrice * RemainingQty)
                                    dtsAllTable.Tables(0).Rows(i)("TotalPrice") = Rows("TotalPrice")
                                    dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Rows("UnitPriceWithTDS")
                                    dtsAllTable.Tables(0).Rows(i)("P2") = ProductPrice2
                                    dtsAllTable.Tables(0).Rows(i)("IsReplP1P2") = IsReplacePrice
                                    ' DiscountV and ServicesV are per-unit values multiplied by
                                    ' the row's new quantity.
                                    dtsAllTable.Tables(0).Rows(i)("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i)("Quantity")


                                    dtsAllTable.Tables(0).Rows(i)("OfferQty") = prvOfferQty
                                    dtsAllTable.Tables(0).Rows(i)("OfferPrice") = prvOfferPrice


                                    If nR_ID <> -1 Then
                                        dtsAllTable.Tables(0).Rows(i)("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                    Else
                                        dtsAllTable.Tables(0).Rows(i)("ServicesV") = 0
                                    End If

                                    nRowindex = Me.i
                                    bIsExist = True

                                    ' SelectedRowIndex points at the updated row, so the selection
                                    ' and scrolling after the Try show it.
                                    SelectedRowIndex = i
                                    ' The free-item rule from the new-row path also applies here,
                                    ' but it leaves the existing row's name unchanged.
                                    If cmdCustumerName.SelectedValue <> 1 Then

                                        If PointCounter > 0 Then
                                            If PointCounter > CInt(arrSetting(207)) Then
                                                PointCounter = 0
                                                dtsAllTable.Tables(0).Rows(i)("Quantity") = 1
                                                dtsAllTable.Tables(0).Rows(i)("TotalPrice") = 0.0001
                                                dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = 0.0001
                                                dtsAllTable.Tables(0).Rows(i)("SalePrice") = 0.0001
                                                dtsAllTable.Tables(0).Rows(i)("TaxV") = 0.0001
                                                dtsAllTable.Tables(0).Rows(i)("Tax") = 0.0001
                                                dtsAllTable.Tables(0).Rows(i)("ServicesV") = 0.0001

                                                ofrm_OrderInformation.IsVisible = True
                                                ofrm_OrderInformation.setimagePayed(True)
                                            End If

                                        End If
                                    End If
                                    ' The stock check uses the row's whole quantity after the
                                    ' increase, not just the amount just added.
                                    CheckLessLimitOfRequest(ItemDetails(0)("P_Current_Qnty") - Val(dtsAllTable.Tables(0).Rows(i)("Quantity")), ItemDetails(0)("P_Min_Qnty"), ItemDetails(0)("P_ADesc"))
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        ' Without an item offer, the match must also have the same SalePrice.
                        ' Scale items set the quantity to the weighed value; other items add the
                        ' buffered quantity, so 2 plus a buffer of "3" gives 5.
                        For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                            If dtsAllTable.Tables(0).Rows(i)("ItemName") = sItemName _
                                    AndAlso dtsAllTable.Tables(0).Rows(i)("Barcode") = ItemDetails(0)("P_Barcode") _
                                    AndAlso dtsAllTable.Tables(0).Rows(i)("Price_Type") = TypePrice _
                                    AndAlso dtsAllTable.Tables(0).Rows(i)("SalePrice") = ProductPrice Then
                                If IsScaleActive = True And Mid(Rows("Barcode"), 1, 2) = "21" Then
                                    dtsAllTable.Tables(0).Rows(i)("Quantity") = dScaleQty
                                Else
                                    dtsAllTable.Tables(0).Rows(i)("Quantity") = dtsAllTable.Tables(0).Rows(i)("Quantity") + IIf(QtyInBuffer = "", 1, QtyInBuffer)

                                End If

                                DiscounPerc = dtsAllTable.Tables(0).Rows(i)("Discount")
                                If nR_ID <> -1 Then
                                    ServicePerc = dtsAllTable.Tables(0).Rows(i)("Services")
                                Else
                                    ServicePerc = 0
                                End If
                                TaxPerc = dtsAllTable.Tables(0).Rows(i)("Tax")
                                If IsReplacePrice Then
                                    Rows("TotalPrice") = (ProductPrice - DiscounValue + ServiceValue) * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                    Rows("UnitPriceWithTDS") = ProductPrice
                                    dtsAllTable.Tables(0).Rows(i)("TaxV") = 0
                                Else
                                    ' Each per-unit amount is multiplied by the updated quantity.
                                    ' The offer columns are cleared because no offer applies to
                                    ' this row.
                                    Rows("TotalPrice") = (ProductPrice + TaxValue - DiscounValue + ServiceValue) * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                    Rows("UnitPriceWithTDS") = ProductPrice * (1 + TaxPerc)

                                    dtsAllTable.Tables(0).Rows(i)("TaxV") = TaxValue * dtsAllTable.Tables(0).Rows(i)("Quantity")

                                End If
                                dMaxDiscountForSelectedItem = ProductPrice * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                dtsAllTable.Tables(0).Rows(i)("TotalPrice") = Rows("TotalPrice")
                                dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Rows("UnitPriceWithTDS")
                                dtsAllTable.Tables(0).Rows(i)("P2") = ProductPrice2
                                dtsAllTable.Tables(0).Rows(i)("IsReplP1P2") = IsReplacePrice
                                dtsAllTable.Tables(0).Rows(i)("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i)("Quantity")

                                dtsAllTable.Tables(0).Rows(i)("OfferQty") = 0
                                dtsAllTable.Tables(0).Rows(i)("OfferPrice") = 0
                                If nR_ID <> -1 Then
                                    dtsAllTable.Tables(0).Rows(i)("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                Else
                                    dtsAllTable.Tables(0).Rows(i)("ServicesV") = 0
                                End If

                                nRowindex = Me.i
                                bIsExist = True

                                SelectedRowIndex = i
                                Dim Str As String = ""
                                Str = dtsAllTable.Tables(0).Rows(i)("Barcode").ToString
                                CheckLessLimitOfRequest(ItemDetails(0)("P_Current_Qnty") - Val(dtsAllTable.Tables(0).Rows(i)("Quantity")), ItemDetails(0)("P_Min_Qnty"), ItemDetails(0)("P_ADesc"))
                                Exit For
                            End If
                        Next
                        ' With no matching row, the row built above is numbered from the last
                        ' table row and inserted at the top.
                        If Not bIsExist Then
                            Rows("IndexRow") = dtsAllTable.Tables(0).Rows(nformationOFOrdersGV.Rows.Count - 1)("IndexRow") + 1

                            dtsAllTable.Tables(0).Rows.InsertAt(Rows, 0)
                        End If

                    End If
                Finally

                End Try

                ' Once the row has been added or updated, the grid selects SelectedRowIndex and
                ' scrolls to it. That index is 0 for a new row at the top, or the index of the
                ' updated row. sItemName is then read back from that row.
                nRowCount = dtsAllTable.Tables(0).Rows.Count - 1
                ButtonItemID = strItemID
                nformationOFOrdersGV.Rows(Me.SelectedRowIndex).Selected = True

                sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ItemName").ToString
                nformationOFOrdersGV.FirstDisplayedScrollingRowIndex = SelectedRowIndex

                ' The last-invoice and change labels are hidden as soon as a new item is entered.
                lbl_LastInvoiceValue.Visible = False
                lbl_Change.Visible = False
                lbl_ChangeValue.Visible = False

                MoneyRequired()
                ' ComboNameForFlaver is cleared only on the plain-item path.
                ComboNameForFlaver = ""

                ItemDetails.Dispose()
            End If

            ' This cleanup runs after both the flavour path and the plain path, but not after any
            ' of the early Exit Sub returns above.
            dtUnitsItem.Dispose()
            dtsAllTable.Tables(0).Dispose()

            tbBarCode.Focus()
            cmbTypePrice.Visible = False
            cmbStore.Visible = False
            ' Clearing the buffer and its label means the next tap defaults to a quantity of 1.
            QtyInBuffer = ""
            lblQtyInBuffer.Text = ""

            ' For customers other than value 1, ParamCounterOfQty takes the point counter as it
            ' stands after this tap.
            If cmdCustumerName.SelectedValue <> 1 Then
                ParamCounterOfQty = PointCounter
            End If
        End If

    End Sub
#End Region
End Class
