' Turns the text in tbBarCode into an order line in dtsAllTable.Tables(0), whose row indices the
' code also uses to select rows in nformationOFOrdersGV. A scan passes through several stages.
' First come optional stock and conflict checks. Then the text is decoded into dtInformation and
' QtyOfBarcode, as a 13-character scale code, a left*right entry or a plain barcode. A price is
' chosen by TypePrice, with offer and points handling. Finally the line is inserted at the top or
' merged into an existing matching line, and unknown text goes to an item search or an error form.
' Most working values are form fields shared with other members, so the order in which
' ProductPrice, the rate fields, prvOfferQty, prvOfferPrice and QtyInBuffer are set before row
' values are written matters.
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports POSBuissnes
Imports POSDataAccess
Imports System.Data
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports WebEye.Controls.WinForms
Imports WebEye.Controls.WinForms.WebCameraControl

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' bIsItemPerHour reaches only the seven-character prefix lookups; every other
    ''' dtGetItemByBarcodeForReader call here passes False. Early exits each do their own, differing
    ''' cleanup. The full reset of tbBarCode, QtyInBuffer, lblQtyInBuffer and the name label happens
    ''' only at the end of the method.
    ''' </summary>
    Public Sub AddProductToGVByBarcode(ByVal bIsItemPerHour As Boolean)
        ' A customer must be chosen first. With an empty customer text nothing else is touched,
        ' not even the barcode box, so the scanned text stays for a retry.
        If cmdCustumerName.Text = "" Then
            Dim fMsg As New frm_Msg(ChangeMessages("PleaseChooseCustomer"), False, 0)
            fMsg.ShowDialog()
            fMsg.Dispose()
            Return
        Else
            ' Per-scan state is reset here. The name panel is emptied, because a new label is
            ' added at the end, and the replace-price flag, zero-price flag and ProductPrice2
            ' start clear so an earlier scan cannot carry them into this line.
            Me.itemOfGroupPNL.Controls.Clear()
            IsReplacePrice = False
            IsZeroPrice = False
            ProductPrice2 = 0
            ' dtInformation is set to Nothing at the end of this method, so on the next call Clear
            ' throws and the empty Catch swallows it. The lookups below then reassign the
            ' variable.
            Try
                dtInformation.Clear()
            Catch exception1 As System.Exception

            End Try
            ' isScale is set only from the IsScale column of the item found by the seven-character
            ' prefix lookup. It stays False when that lookup throws or finds nothing, which sends
            ' the scan to the plain-barcode branch.
            Dim isScale As Boolean = False

            ' When ParmaceStr is 1, two checks run before decoding: an out-of-stock block and a
            ' conflict warning against items already on the order.
            If ParmaceStr = 1 Then
                Try
                    ' A product whose current quantity is zero or below is not added.
                    ' CreateItemOfAlterAndAddToPanel receives the scanned text and the method
                    ' leaves. If the lookup returns no row or throws, the empty Catch lets the
                    ' scan continue normally.
                    Dim dtInformationqty As DataTable = Product.dtGetProductBarcodeByID22(Me.tbBarCode.Text, CompID, LocalBranchNo)
                    If dtInformationqty(0).Item("P_Current_Qnty") <= 0 Then
                        Me.itemOfGroupPNL.Controls.Clear()
                        CreateItemOfAlterAndAddToPanel(tbBarCode.Text)
                        Me.tbBarCode.Clear()
                        Exit Sub
                    End If

                Catch ex As Exception

                End Try
                ' Each grid row's P_IDGV is looked up for conflicting products. If any conflicting
                ' product's P_Barcode equals the scanned text, a message names that grid row's
                ' Col_Column1 value. The warning ends only the inner loop, so the scan continues
                ' and the outer loop keeps checking the remaining rows.
                For i As Integer = 0 To Me.nformationOFOrdersGV.Rows.Count - 1
                    Dim dtAnti As New DataTable
                    dtAnti = Product.GetProdectAnti(Me.nformationOFOrdersGV.Rows(i).Cells("P_IDGV").Value)
                    If dtAnti.Rows.Count > 0 Then
                        Dim bIsAnti As Boolean = False
                        Dim bdelet As Boolean = False
                        For j As Integer = 0 To dtAnti.Rows.Count - 1
                            If dtAnti.Rows.Count > 0 Then
                                If dtAnti.Rows(j)("P_Barcode") = Me.tbBarCode.Text Then
                                    MsgBox("(" & ChangeMessages("ThisItemConflictWithOtherItem") & "(" & Me.nformationOFOrdersGV.Rows(i).Cells("Col_Column1").Value)
                                    bIsAnti = True
                                    Exit For
                                End If
                            End If
                            If bIsAnti Then
                                Exit For
                            End If
                        Next
                    End If

                Next
            End If
            Try
                ' This preliminary lookup by the first seven characters is used only to read
                ' IsScale. For 2112345012505 the key is 2112345. Text shorter than seven
                ' characters makes Substring throw, which leaves isScale False.
                dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(Me.tbBarCode.Text.Substring(0, 7), bIsItemPerHour, CompID, LocalBranchNo)
                If dtInformation.Rows.Count > 0 Then
                    isScale = dtInformation.Rows(0).Item("IsScale").ToString()
                End If

            Catch ex As Exception

            End Try

            Dim isReailBarcode As Boolean = False
            ' A scale barcode is exactly 13 characters after trimming, starts with 21 to 25 or
            ' with seven zeros, and belongs to an item flagged IsScale. All three conditions must
            ' hold. A 13-digit code starting with 21 for a non-scale item therefore takes the
            ' plain-barcode path.
            If (Me.tbBarCode.Text.Trim.StartsWith("25") Or Me.tbBarCode.Text.Trim.StartsWith("24") Or Me.tbBarCode.Text.Trim.StartsWith("23") Or Me.tbBarCode.Text.Trim.StartsWith("22") Or Me.tbBarCode.Text.Trim.StartsWith("21") Or Me.tbBarCode.Text.Trim.StartsWith("0000000")) And tbBarCode.Text.Trim.Length = 13 And isScale = True Then
                If Me.tbBarCode.Text.Length = 13 Then
                    Dim dtsSt As DataTable
                    Try
                        ' Scale settings are keyed by the two-digit prefix. IsPriceScale and
                        ' ScaleConversionFactor are assigned only when a settings row exists, so a
                        ' prefix without settings keeps whatever values an earlier scan left in
                        ' them.
                        dtsSt = POSBuissnes.Scales.SelectScaleSettings_ByID(Me.tbBarCode.Text.Trim.Substring(0, 2))
                        If dtsSt.Rows.Count > 0 Then
                            IsPriceScale = dtsSt.Rows(0).Item("ScalePrice").ToString
                            ScaleConversionFactor = dtsSt.Rows(0).Item("ConversionFactor").ToString
                        End If
                    Catch ex As Exception

                    End Try

                    ' On a price scale the trailing digits carry an amount; on a weight scale they
                    ' carry a quantity. Substring(1, 7) covers characters two to eight. When those
                    ' are all zeros, the digits are read as a price for the item found by the
                    ' prefix.
                    If IsPriceScale Then
                        If Me.tbBarCode.Text.Substring(1, 7) <> "0000000" Then
                            dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(Me.tbBarCode.Text.Substring(0, 7), bIsItemPerHour, CompID, LocalBranchNo)
                            If dtInformation.Rows.Count > 0 Then

                                ' Digits eight to twelve are read in thousandths and divided by
                                ' SaleProduct. For 2112345012505 with SaleProduct 5, the digits
                                ' 01250 give 1.25, and 1.25 / 5 = 0.250 units.
                                Dim dQty = CDbl(Me.tbBarCode.Text.Substring(7, 5) * 0.001) / Val((dtInformation(0).Item("SaleProduct").ToString))


                                QtyOfBarcode = dQty.ToString("N3")
                            End If

                        Else
                            If dtInformation.Rows.Count > 0 Then
                                ' The embedded amount becomes the pre-tax unit price, amount /
                                ' (P_Tax + 1). For 0000000011500 with P_Tax 0.15, the digits 01150
                                ' give 1.15, so P_Price1 becomes 1.00. The quantity comes from
                                ' QtyInBuffer, or 1 when the buffer is empty.
                                dtInformation(0).Item("P_Price1") = (CDbl(Me.tbBarCode.Text.Substring(7, 5) * 0.001)) / (dtInformation(0).Item("P_Tax") + 1)
                                QtyOfBarcode = IIf(QtyInBuffer = "", 1, QtyInBuffer)
                            End If
                        End If

                    Else
                        If Me.tbBarCode.Text.Substring(1, 7) <> "0000000" Then
                            ' On a weight scale, digits eight to twelve are read in thousandths
                            ' and rounded to three decimals through N3 formatting, so 01250 gives
                            ' a quantity of 1.25.
                            QtyOfBarcode = CDbl(CDbl(Me.tbBarCode.Text.Substring(7, 5) * 0.001).ToString("N3"))
                            ' When the prefix lookup found no item, the whole text (or the part
                            ' after an asterisk) is retried as an ordinary barcode. The quantity
                            ' falls back to the left part, the buffer or 1. isScale is cleared so
                            ' the second pass below prices the item as a normal one.
                            If dtInformation.Rows.Count = 0 Then
                                QtyOfBarcode = IIf(Me.tbBarCode.Text.IndexOf("*") = -1, IIf(QtyInBuffer = "", 1, QtyInBuffer), Val(Me.tbBarCode.Text.Split(New Char() {"*"})(0)))
                                If Me.tbBarCode.Text.IndexOf("*") = -1 Then
                                    dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(Me.tbBarCode.Text, False, CompID, LocalBranchNo)
                                Else
                                    dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(Me.tbBarCode.Text.Split(New Char() {"*"})(1), False, CompID, LocalBranchNo)

                                End If
                                isScale = 0

                            End If
                        Else
                            ' For a price-embedded weight-scale code, the item is fetched again by
                            ' prefix. Its P_Price1 is replaced by the embedded amount divided by
                            ' (P_Tax + 1), as in the price-scale branch.
                            dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(Me.tbBarCode.Text.Substring(0, 7), bIsItemPerHour, CompID, LocalBranchNo)
                            dtInformation(0).Item("P_Price1") = (CDbl(Me.tbBarCode.Text.Substring(7, 5) * 0.001)) / (dtInformation(0).Item("P_Tax") + 1)
                            QtyOfBarcode = IIf(QtyInBuffer = "", 1, QtyInBuffer)
                        End If

                    End If
                    ' Both scale outcomes mark the scan as a scale barcode. If no item is found
                    ' later, this flag selects the unknown-barcode tones and message instead of
                    ' the search dialog and the log.
                    isReailBarcode = True
                Else
                    isReailBarcode = True
                End If
                ' Scale lines carry no offer quantity or offer price.
                prvOfferQty = 0
                prvOfferPrice = 0
            Else
                ' Text with an asterisk is read as left*right. A zero left part with a nonzero
                ' right part, such as 0*4, edits the quantity of the selected line instead of
                ' adding an item. 0*0 is rejected here, and a nonzero left part with a zero right
                ' part, such as 3*0, is rejected further down.
                If Not Me.tbBarCode.Text.IndexOf("*") = -1 Then
                    If Val(Me.tbBarCode.Text.Split(New Char() {"*"})(0)) = 0 Then
                        If Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1)) = 0 Then
                            PlayAudioMethod("QuantityIncorrectWithinQuantityBarcode.wav")
                            ' There is no return after this warning, so control falls through to
                            ' the ordinary lookup below with the same text.
                            Call New frm_Msg(ChangeMessages("Quantityofinputmaterialwithinthebarcodeisincorrect"), False, 0).ShowDialog()
                        Else

                            ' Only the row at SelectedRowIndex in dtsAllTable is edited, and only
                            ' when the grid has a current row. Rows whose ItemName starts with *C
                            ' are left unchanged.
                            If nformationOFOrdersGV.Rows.Count > 0 Then
                                If Not nformationOFOrdersGV.CurrentRow.Index = -1 Then
                                    If dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString.StartsWith("*C") Then

                                    Else
                                        ProductPrice = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("SalePrice")
                                        DiscounPerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Discount")
                                        If nR_ID <> -1 Then
                                            ServicePerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Services")
                                        Else
                                            ServicePerc = 0
                                        End If
                                        TaxPerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Tax")
                                        ' The quantity is replaced, not added, so 0*4 leaves the
                                        ' line holding 4. With IsReplacePrice no tax is charged.
                                        ' Otherwise TotalPrice = 4 × (ProductPrice + TaxValue −
                                        ' DiscounValue + ServiceValue), and UnitPriceWithTDS holds
                                        ' that unit amount.
                                        dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity") = Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1))
                                        If IsReplacePrice Then
                                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("TaxV") = 0
                                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("TotalPrice") = Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1)) * (ProductPrice - DiscounValue + ServiceValue)
                                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                                        Else
                                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("TaxV") = Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1)) * TaxValue
                                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("TotalPrice") = Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1)) * (ProductPrice + TaxValue - DiscounValue + ServiceValue)
                                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                                        End If
                                        ' DiscountV and ServicesV are rebuilt from the new
                                        ' quantity. ServicesV is zero whenever nR_ID is -1.
                                        dTaxPerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Tax")
                                        DiscounPerc = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Discount")
                                        dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("DiscountV") = Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1)) * DiscounValue
                                        If nR_ID <> -1 Then
                                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ServicesV") = Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1)) * ServiceValue
                                        Else
                                            dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ServicesV") = 0
                                        End If
                                        ' The ceiling for a later manual discount on this line is
                                        ' the pre-tax price times the new quantity.
                                        dMaxDiscountForSelectedItem = ProductPrice * Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1))
                                        MoneyRequired()
                                        ' The item is fetched again by the line's Barcode. This
                                        ' gives the stock check the current quantity minus the new
                                        ' line quantity, along with the minimum quantity and the
                                        ' Arabic name.
                                        Dim dtDat As DataTable = POSBuissnes.Rest.dtGetItemByBarcodeForReader(dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Barcode").ToString, False, CompID, LocalBranchNo)
                                        CheckLessLimitOfRequest(dtDat(0).Item("P_Current_Qnty") - dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity"), dtDat(0).Item("P_Min_Qnty"), dtDat(0).Item("P_ADesc"))
                                    End If
                                End If

                            End If

                            ' After a quantity edit, the current row's item and any item-specific
                            ' offer are reloaded by its P_IDGV. An offer flagged ChoseItems with
                            ' OfferQty 1 overwrites P_Price1 with the offer price. A larger
                            ' OfferQty is only recorded for the bundle split below. With no item
                            ' offer but an active sale offer, TypePrice switches to 2 and P_Price2
                            ' is recorded. A failed lookup leaves the offer table empty.
                            Dim OfferPriceeeeeeeeeeee As New DataTable
                            Try
                                dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(nformationOFOrdersGV.CurrentRow.Cells("P_IDGV").Value, False, CompID, LocalBranchNo)
                                OfferPriceeeeeeeeeeee = POSBuissnes.Offer.SelectOfferForItemNew(nformationOFOrdersGV.CurrentRow.Cells("P_IDGV").Value, CompID, LocalBranchNo)
                            Catch ex As Exception

                            End Try
                            If OfferPriceeeeeeeeeeee.Rows.Count > 0 Then

                                If OfferPriceeeeeeeeeeee.Rows(0).Item("ChoseItems").ToString = "True" Then
                                    If OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty").ToString = 1 Then
                                        dtInformation.Rows(0).Item("P_Price1") = OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice")
                                        prvOfferQty = 1
                                        prvOfferPrice = OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice")

                                    Else
                                        prvOfferQty = OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty").ToString
                                        prvOfferPrice = OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice").ToString
                                    End If

                                End If
                            Else
                                Try
                                    OfferPriceeeeeeeeeeee = POSBuissnes.Offer.SelectActiveSaleOffer(CompID, LocalBranchNo)
                                Catch ex As Exception

                                End Try
                                If OfferPriceeeeeeeeeeee.Rows.Count > 0 Then
                                    TypePrice = 2
                                    prvOfferQty = 1
                                    prvOfferPrice = dtInformation.Rows(0).Item("P_Price2")
                                Else
                                    prvOfferQty = 0
                                    prvOfferPrice = 0
                                End If

                            End If
                            ' Bundle pricing finds the line with the same ItemName as sItemName,
                            ' the same barcode, the same price type and a SalePrice equal to
                            ' ProductPrice. It splits that line into whole bundles and a
                            ' remainder. Lines whose OfferQty and OfferPrice are both zero are
                            ' skipped.
                            If OfferPriceeeeeeeeeeee.Rows.Count > 0 Then

                                If OfferPriceeeeeeeeeeee.Rows(0).Item("ChoseItems").ToString = "True" Then
                                    dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(nformationOFOrdersGV.CurrentRow.Cells("P_IDGV").Value, False, CompID, LocalBranchNo)
                                    Dim drow2 As DataRow = dtsAllTable.Tables(0).NewRow
                                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                        Dim iSalePrice As Double = 0
                                        Dim iSalePrice2 As Double = 0
                                        Dim firstqnt As Integer
                                        Dim SecondQnt As Integer

                                        If dtsAllTable.Tables(0).Rows(i).Item("OfferQty") = 0 And dtsAllTable.Tables(0).Rows(i).Item("OfferPrice") = 0 Then
                                            Continue For
                                        End If


                                        If dtsAllTable.Tables(0).Rows(i).Item("ItemName") = sItemName AndAlso dtsAllTable.Tables(0).Rows(i).Item("Barcode") = dtInformation(0).Item("P_Barcode") AndAlso dtsAllTable.Tables(0).Rows(i).Item("Price_Type") = TypePrice AndAlso dtsAllTable.Tables(0).Rows(i).Item("SalePrice") = ProductPrice Then

                                            ' These two steps together add QtyOfBarcode − 1 to the
                                            ' line's quantity.
                                            dtsAllTable.Tables(0).Rows(i).Item("Quantity") = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) - 1
                                            dtsAllTable.Tables(0).Rows(i).Item("Quantity") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") + QtyOfBarcode
                                            ' Bundle pricing applies only once the line quantity
                                            ' reaches OfferQty. Below that, the Else prices the
                                            ' line as usual.
                                            If OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty").ToString <= dtsAllTable.Tables(0).Rows(i).Item("Quantity") Then
                                                ' Whole bundles use integer division. With OfferQty
                                                ' 3 and quantity 7, firstqnt = (7 \ 3) × 3 = 6 and
                                                ' SecondQnt = 1.
                                                firstqnt = (Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) \ Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty").ToString)) * Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty").ToString)
                                                SecondQnt = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) - firstqnt

                                                If firstqnt > 0 Then
                                                    ' The bundle unit price is OfferPrice / OfferQty,
                                                    ' for example 10 / 3 = 3.333. It is divided by (Tax
                                                    ' + 1) unless CompanyIncludeTax is on and
                                                    ' SalePriceType is not 1. With Tax 0.15 that gives
                                                    ' 2.899.
                                                    If CompanyIncludeTax Then
                                                        If Not SalePriceType = 1 Then
                                                            iSalePrice = (Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice"))) / Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty"))
                                                        Else
                                                            iSalePrice = (Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice"))) / Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty"))
                                                            iSalePrice = iSalePrice / (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax").ToString) + 1)
                                                        End If
                                                    Else
                                                        iSalePrice = (Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice"))) / Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty"))
                                                        iSalePrice = iSalePrice / (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax").ToString) + 1)
                                                    End If
                                                End If


                                                If SecondQnt > 0 Then
                                                    ' Remainder units are charged at P_Price1 from the
                                                    ' product's full record.
                                                    Dim dtdtd As DataTable = POSBuissnes.Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i).Item("Barcode").ToString, CompID, LocalBranchNo).Tables(0)
                                                    iSalePrice2 = dtdtd.Rows(0).Item("P_Price1").ToString
                                                End If
                                                prvOfferQty = Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty").ToString)
                                                prvOfferPrice = Val(OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice"))
                                            Else
                                                ' Below the bundle size, the whole quantity is
                                                ' charged at the line's own SalePrice and there is
                                                ' no remainder part.
                                                iSalePrice = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice"))
                                                firstqnt = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                                            End If
                                            DiscounPerc = dtsAllTable.Tables(0).Rows(i).Item("Discount")
                                            If nR_ID <> -1 Then
                                                ServicePerc = dtsAllTable.Tables(0).Rows(i).Item("Services")
                                            Else
                                                ServicePerc = 0
                                            End If
                                            TaxPerc = dtsAllTable.Tables(0).Rows(i).Item("Tax")


                                            ' Let B = iSalePrice × firstqnt + iSalePrice2 ×
                                            ' SecondQnt. The long expression reduces to B × (1 +
                                            ' TaxPerc − DiscounPerc + ServicePerc). For B = 20
                                            ' with tax 0.15 only, TotalPrice = 23 and TaxV = 3.
                                            ' Under IsReplacePrice the total is B − DiscounValue +
                                            ' ServiceValue, with no tax.
                                            If IsReplacePrice Then
                                                drow2("TotalPrice") = (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) - DiscounValue + ServiceValue
                                                drow2("UnitPriceWithTDS") = ProductPrice
                                                dtsAllTable.Tables(0).Rows(i).Item("TaxV") = 0
                                            Else
                                                drow2("TotalPrice") = (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) + ((iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (TaxPerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)) - ((iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (DiscounPerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)) + (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (ServicePerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)
                                                drow2("UnitPriceWithTDS") = ProductPrice * (1 + TaxPerc)
                                                dtsAllTable.Tables(0).Rows(i).Item("TaxV") = (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (1 + TaxPerc) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)
                                            End If
                                            ' The discount ceiling uses the same reduced total, B
                                            ' × (1 + TaxPerc − DiscounPerc + ServicePerc).
                                            dMaxDiscountForSelectedItem = (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) + ((iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (TaxPerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)) - ((iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (DiscounPerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)) + (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (ServicePerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)
                                            ' drow2 comes from NewRow but is never added to the
                                            ' table. It only carries the computed figures into the
                                            ' real line here.
                                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = drow2("TotalPrice")
                                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = drow2("UnitPriceWithTDS")
                                            dtsAllTable.Tables(0).Rows(i).Item("P2") = ProductPrice2
                                            dtsAllTable.Tables(0).Rows(i).Item("IsReplP1P2") = IsReplacePrice
                                            dtsAllTable.Tables(0).Rows(i).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            dtsAllTable.Tables(0).Rows(i).Item("OfferQty") = prvOfferQty
                                            dtsAllTable.Tables(0).Rows(i).Item("OfferPrice") = prvOfferPrice
                                            If nR_ID <> -1 Then
                                                dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            Else
                                                dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = 0
                                            End If
                                            ' The stock check uses the merged quantity, and the
                                            ' loop stops at the first matching line.
                                            CheckLessLimitOfRequest(dtInformation(0).Item("P_Current_Qnty") - Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")), dtInformation(0).Item("P_Min_Qnty"), dtInformation(0).Item("P_ADesc"))
                                            Exit For
                                        End If
                                    Next

                                End If
                            End If

                            ' The quantity-edit path ends here. The barcode box and quantity
                            ' buffer are cleared, and the method returns without adding a row.
                            Me.tbBarCode.Clear()
                            Me.tbBarCode.Focus()


                            QtyInBuffer = ""
                            lblQtyInBuffer.Text = ""
                            Return
                        End If
                    ElseIf Val(Me.tbBarCode.Text.Split(New Char() {"*"})(1)) = 0 Then
                        ' A nonzero quantity with a zero barcode part, such as 3*0, is rejected,
                        ' and the input is discarded.
                        PlayAudioMethod("BarcodeIncorrectWithinQuantity.wav")
                        Call New frm_Msg(ChangeMessages("Barcodematerialenteredwithinthequantityisincorrect"), False, 0).ShowDialog()
                        Me.tbBarCode.Clear()
                        Me.tbBarCode.Focus()

                        QtyInBuffer = ""
                        lblQtyInBuffer.Text = ""
                        Exit Sub
                    End If
                End If
                ' For an ordinary scan, the quantity is the left part of left*right, else
                ' QtyInBuffer, else 1. For 3*6281000 the quantity is 3 and 6281000 is looked up.
                QtyOfBarcode = IIf(Me.tbBarCode.Text.IndexOf("*") = -1, IIf(QtyInBuffer = "", 1, QtyInBuffer), Val(Me.tbBarCode.Text.Split(New Char() {"*"})(0)))
                If Me.tbBarCode.Text.IndexOf("*") = -1 Then
                    dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(Me.tbBarCode.Text.Trim, False, CompID, LocalBranchNo)
                Else
                    dtInformation = POSBuissnes.Rest.dtGetItemByBarcodeForReader(Me.tbBarCode.Text.Split(New Char() {"*"})(1), False, CompID, LocalBranchNo)
                End If
                If dtInformation.Rows.Count > 0 Then
                    Dim OfferPriceeeeeeeeeeee As New DataTable

                    Try
                        OfferPriceeeeeeeeeeee = POSBuissnes.Offer.SelectOfferForItemNew(Me.tbBarCode.Text.Trim, CompID, LocalBranchNo)
                    Catch ex As Exception

                    End Try
                    ' This is the same offer selection as in the quantity-edit path, keyed by the
                    ' trimmed scan text. An active sale offer here records prvOfferQty as 0, where
                    ' the edit path records 1.
                    If OfferPriceeeeeeeeeeee.Rows.Count > 0 Then
                        If OfferPriceeeeeeeeeeee.Rows(0).Item("ChoseItems").ToString = "True" Then
                            If OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty").ToString = 1 Then
                                dtInformation.Rows(0).Item("P_Price1") = OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice")
                                prvOfferQty = 1
                                prvOfferPrice = OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice")
                            Else
                                prvOfferQty = OfferPriceeeeeeeeeeee.Rows(0).Item("OfferQty").ToString
                                prvOfferPrice = OfferPriceeeeeeeeeeee.Rows(0).Item("OfferPrice").ToString
                            End If
                        End If
                    Else
                        Try
                            OfferPriceeeeeeeeeeee = POSBuissnes.Offer.SelectActiveSaleOffer(CompID, LocalBranchNo)
                        Catch ex As Exception

                        End Try
                        If OfferPriceeeeeeeeeeee.Rows.Count > 0 Then
                            TypePrice = 2
                            prvOfferQty = 0
                            prvOfferPrice = dtInformation.Rows(0).Item("P_Price2")
                        Else
                            prvOfferQty = 0
                            prvOfferPrice = 0
                        End If
                    End If

                End If
            End If


            ' dRow is created from the order table's schema but inserted only later, once price,
            ' quantity, offers and points are settled.
            If dtInformation.Rows.Count > 0 Then

                Dim dRow As DataRow = dtsAllTable.Tables(0).NewRow


                ' This second decoding pass for scale codes runs now that the item's unit is
                ' known. P_Unit_No 2 reads digits eight to twelve in thousandths, and price scales
                ' also multiply by ScaleConversionFactor. Other units read them in hundredths, or
                ' as a whole number on weight scales. For 01250: unit 2 on a weight scale gives
                ' 1.25; another unit on a weight scale gives 1250; another unit on a price scale
                ' with SaleProduct 5 gives 12.5 / 5 = 2.5.
                If (Me.tbBarCode.Text.Trim.StartsWith("25") Or Me.tbBarCode.Text.Trim.StartsWith("24") Or Me.tbBarCode.Text.Trim.StartsWith("23") Or Me.tbBarCode.Text.Trim.StartsWith("22") Or Me.tbBarCode.Text.Trim.StartsWith("21") Or Me.tbBarCode.Text.Trim.StartsWith("0000000")) And tbBarCode.Text.Trim.Length = 13 And isScale = True Then
                    If dtInformation.Rows(0).Item("P_Unit_No") = 2 Then
                        If IsPriceScale Then
                            If Me.tbBarCode.Text.Trim.Substring(1, 7) <> "0000000" Then
                                Dim dQty = (CDbl(Me.tbBarCode.Text.Trim.Substring(7, 5) * 0.001) / Val((dtInformation(0).Item("SaleProduct").ToString))) * ScaleConversionFactor
                                QtyOfBarcode = dQty.ToString("N3")
                            Else
                                ' A price-embedded code sets the pre-tax P_Price1 from the digits.
                                ' Price scales sell one unit, while weight scales take the
                                ' quantity from the buffer.
                                dtInformation(0).Item("P_Price1") = (CDbl(Me.tbBarCode.Text.Trim.Substring(7, 5) * 0.001)) / (dtInformation(0).Item("P_Tax") + 1)
                                QtyOfBarcode = 1
                            End If
                        Else
                            If Me.tbBarCode.Text.Trim.Substring(1, 7) <> "0000000" Then
                                QtyOfBarcode = CDbl(CDbl(Me.tbBarCode.Text.Trim.Substring(7, 5) * 0.001).ToString("N3"))
                            Else
                                dtInformation(0).Item("P_Price1") = (CDbl(Me.tbBarCode.Text.Trim.Substring(7, 5) * 0.001)) / (dtInformation(0).Item("P_Tax") + 1)
                                QtyOfBarcode = IIf(QtyInBuffer = "", 1, QtyInBuffer)
                            End If
                        End If
                    Else
                        If IsPriceScale Then
                            If Me.tbBarCode.Text.Substring(1, 7) <> "0000000" Then
                                Dim dQty = (CDbl(Me.tbBarCode.Text.Trim.Substring(7, 5) * 0.01) / Val((dtInformation(0).Item("SaleProduct").ToString)))
                                QtyOfBarcode = dQty.ToString("N3")
                            Else
                                dtInformation(0).Item("P_Price1") = (CDbl(Me.tbBarCode.Text.Trim.Substring(7, 5) * 0.01)) / (dtInformation(0).Item("P_Tax") + 1)
                                QtyOfBarcode = 1
                            End If
                        Else
                            If Me.tbBarCode.Text.Trim.Substring(1, 7) <> "0000000" Then
                                QtyOfBarcode = Val(Me.tbBarCode.Text.Trim.Substring(7, 5))
                            Else
                                dtInformation(0).Item("P_Price1") = (CDbl(Me.tbBarCode.Text.Trim.Substring(7, 5) * 0.01)) / (dtInformation(0).Item("P_Tax") + 1)
                                QtyOfBarcode = IIf(QtyInBuffer = "", 1, QtyInBuffer)
                            End If
                        End If
                    End If
                    ' Scale lines are again stripped of offer data, overriding anything the offer
                    ' lookups recorded.
                    prvOfferQty = 0
                    prvOfferPrice = 0
                Else
                    ' The non-scale quantity is the left part of an asterisk entry, taken as text,
                    ' else the buffer, else 1.
                    QtyOfBarcode = IIf(Me.tbBarCode.Text.Trim.IndexOf("*") = -1, IIf(QtyInBuffer = "", 1, QtyInBuffer), Me.tbBarCode.Text.Trim.Split(New Char() {"*"})(0))
                End If




                ' TypePrice picks the price column: 1 takes P_Price1, 2 takes P_Price2 and 3 takes
                ' P_Price3. Any other value leaves ProductPrice as an earlier scan set it.
                If TypePrice = 1 Then
                    ProductPrice = dtInformation(0).Item("P_Price1")
                ElseIf TypePrice = 2 Then
                    ProductPrice = dtInformation(0).Item("P_Price2")
                ElseIf TypePrice = 3 Then
                    ' With ReplaceP1P2, price type 3 takes INumber from GetEncryptProducts as its
                    ' price. SaleProduct becomes INumber × (1 − P_Discount) × (1 + P_Services), so
                    ' INumber 10 with discount 0.1 and services 0.05 gives 9.45. P_Price1 is kept
                    ' in ProductPrice2 and IsReplacePrice is set, which makes the totals below
                    ' leave out tax. Errors are shown but do not stop the scan.
                    If ReplaceP1P2 = True Then
                        Dim dtprdctAnother As New DataTable
                        Try
                            dtprdctAnother = Product.GetEncryptProducts(dtInformation.Rows(0).Item("P_ID").ToString)

                            If dtprdctAnother.Rows.Count > 0 Then
                                dtInformation.Rows(0).Item("P_Price3") = dtprdctAnother.Rows(0).Item("INumber")
                                dtInformation.Rows(0).Item("SaleProduct") = Val(dtprdctAnother.Rows(0).Item("INumber")) * (1 - Val(dtInformation(0).Item("P_Discount").ToString)) * (1 + Val(dtInformation(0).Item("P_Services").ToString))
                            End If
                        Catch ex As Exception
                            Call New frm_Msg(Err.Description, False, 0).ShowDialog()
                        End Try
                        ProductPrice = dtInformation(0).Item("P_Price3")
                        ProductPrice2 = dtInformation(0).Item("P_Price1")
                        IsReplacePrice = True
                    Else
                        ProductPrice = dtInformation(0).Item("P_Price3")
                    End If
                End If

                ' A zero price means the price must be typed in. The code first searches for an
                ' existing line with the same name (Arabic or English by interface language),
                ' barcode and price type, and a zero SalePrice. If one is found, it is selected
                ' and num records its index.
                If Val(ProductPrice) = 0 Then
                    Dim flag1 As Boolean = False
                    Dim num As Integer = 0
                    For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                        If InterfaceLanguage = InterfaceArabic Then
                            If dtsAllTable.Tables(0).Rows(i).Item("ItemName") = dtInformation(0).Item("P_ADesc") AndAlso dtsAllTable.Tables(0).Rows(i).Item("Barcode") = dtInformation(0).Item("P_Barcode") AndAlso dtsAllTable.Tables(0).Rows(i).Item("Price_Type") = TypePrice AndAlso dtsAllTable.Tables(0).Rows(i).Item("SalePrice") = ProductPrice Then
                                ProductPrice = Me.dtsAllTable.Tables(0).Rows(i).Item("SalePrice")
                                flag1 = True
                                num = i
                                SelectedRowIndex = i
                                Me.nformationOFOrdersGV.Rows(i).Selected = True
                                Exit For
                            End If
                        ElseIf dtsAllTable.Tables(0).Rows(i).Item("ItemName") = dtInformation(0).Item("P_EDesc") AndAlso dtsAllTable.Tables(0).Rows(i).Item("Barcode") = dtInformation(0).Item("P_Barcode") AndAlso dtsAllTable.Tables(0).Rows(i).Item("Price_Type") = TypePrice AndAlso dtsAllTable.Tables(0).Rows(i).Item("SalePrice") = ProductPrice Then
                            ProductPrice = Me.dtsAllTable.Tables(0).Rows(i).Item("SalePrice")
                            flag1 = True
                            num = i
                            SelectedRowIndex = i
                            Me.nformationOFOrdersGV.Rows(i).Selected = True
                            Exit For
                        End If
                    Next
                    If Not flag1 Then
PriceFree:
                        ' With no matching line, a price dialog opens. A value of zero or less
                        ' cancels the scan. A value above 99999 shows a warning, and the dialog is
                        ' created again through PriceFree.
                        Using frmEnterPrice As New frm_EnterPrice()
                            frmEnterPrice.ShowDialog()
                            Dim str As String = frmEnterPrice.returnVlue.ToString()
                            If CDbl(str) <= 0 Then
                                frmEnterPrice.Dispose()
                                Call Me.MoneyRequired()
                                Me.tbBarCode.Focus()

                                QtyInBuffer = ""
                                lblQtyInBuffer.Text = ""
                                Exit Sub
                            Else
                                If CDbl(str) > 99999 Then
                                    Dim frmMsg As New frm_Msg(ChangeMessages("Youhaveenteredbarcodeinsteadofthesaleprice"), False, 0)
                                    frmMsg.ShowDialog()
                                    GoTo PriceFree
                                Else
                                    ' The entered price is grossed up for discount and services,
                                    ' and IsZeroPrice later divides it by (TaxPerc + 1). With
                                    ' PricesOfItemPreTax = 1, entering 10 at tax 0.15 gives 11.5
                                    ' here and 10 after that division. Otherwise the entry counts
                                    ' as tax-inclusive, so 11.5 also ends as 10.
                                    If PricesOfItemPreTax = 1 Then
                                        ProductPrice = str * (1 + dtInformation(0).Item("P_Tax"))
                                    Else
                                        ProductPrice = CDbl(str)
                                    End If
                                    ProductPrice = ProductPrice / (1 - dtInformation(0).Item("P_Discount"))
                                    ProductPrice = ProductPrice / (1 + dtInformation(0).Item("P_Services"))
                                    IsZeroPrice = True
                                End If
                            End If
                            frmEnterPrice.Dispose()
                        End Using
                    Else
LL:
                        ' With a matching line, the entered amount counts as tax-inclusive. It is
                        ' reduced to a pre-tax price (11.5 at tax 0.15 gives 10 before the
                        ' discount and service gross-up) and added to that line's SalePrice, so
                        ' repeated entries accumulate on one line.
                        Using fCust As New frm_EnterPrice()
                            fCust.ShowDialog()
                            Dim stPrcss As String = fCust.returnVlue.ToString
                            If CDbl(stPrcss) <= 0 Then
                                Call Me.MoneyRequired()
                                Me.tbBarCode.Focus()


                                QtyInBuffer = ""
                                lblQtyInBuffer.Text = ""
                                Exit Sub
                            Else
                                ' An entry above 99999 reopens the dialog through LL. A zero or
                                ' negative entry leaves the line untouched.
                                If CDbl(stPrcss) > 99999 Then
                                    Dim frmMsg As New frm_Msg(ChangeMessages("Youhaveenteredbarcodeinsteadofthesaleprice"), False, 0)
                                    frmMsg.ShowDialog()
                                    GoTo LL
                                End If

                                ProductPrice = stPrcss / (1 + dtInformation(0).Item("P_Tax"))
                                ProductPrice = ProductPrice / (1 - dtInformation(0).Item("P_Discount"))
                                ProductPrice = ProductPrice / (1 + dtInformation(0).Item("P_Services"))
                            End If
                            fCust.Dispose()
                        End Using
                        DiscounPerc = dtInformation(0).Item("P_Discount")
                        If nR_ID <> -1 Then
                            ServicePerc = dtInformation(0).Item("P_Services")
                        Else
                            ServicePerc = 0
                        End If
                        TaxPerc = dtInformation(0).Item("P_Tax")
                        ' The existing line is rewritten in place. Its price, the tax, discount
                        ' and service rates, the totals for the buffered quantity, the group from
                        ' nButtonGroupID, the cost (0 when the item has none) and the offer data
                        ' are all set. The method then returns without inserting a row.
                        ProductPrice = Me.dtsAllTable.Tables(0).Rows(num).Item("SalePrice") + ProductPrice
                        Me.dtsAllTable.Tables(0).Rows(num).Item("SalePrice") = ProductPrice
                        Me.dtsAllTable.Tables(0).Rows(num).Item("P2") = ProductPrice2
                        Me.dtsAllTable.Tables(0).Rows(num).Item("IsReplP1P2") = IsReplacePrice
                        sItemName = Me.dtsAllTable.Tables(0).Rows(num).Item("ItemName")
                        Me.dtsAllTable.Tables(0).Rows(num).Item("Tax") = TaxPerc
                        Me.dtsAllTable.Tables(0).Rows(num).Item("Discount") = DiscounPerc
                        Me.dtsAllTable.Tables(0).Rows(num).Item("Services") = ServicePerc
                        Me.dtsAllTable.Tables(0).Rows(num).Item("DiscountV") = DiscounValue
                        sItemName = Me.dtsAllTable.Tables(0).Rows(num).Item("ItemName")
                        Me.dtsAllTable.Tables(0).Rows(num).Item("Unit_No") = dtInformation(0).Item("P_Unit_No")
                        If nR_ID <> -1 Then
                            Me.dtsAllTable.Tables(0).Rows(num).Item("ServicesV") = ServiceValue
                        Else
                            Me.dtsAllTable.Tables(0).Rows(num).Item("ServicesV") = 0
                        End If
                        Me.dtsAllTable.Tables(0).Rows(num).Item("Barcode") = dtInformation(0).Item("P_Barcode")
                        If IsReplacePrice Then
                            Me.dtsAllTable.Tables(0).Rows(num).Item("TaxV") = 0
                            ' The quantity here is QtyInBuffer or 1, not QtyOfBarcode, and it
                            ' replaces the line's quantity.
                            Me.dtsAllTable.Tables(0).Rows(num).Item("TotalPrice") = (ProductPrice - DiscounValue + ServiceValue) * IIf(QtyInBuffer = "", 1, QtyInBuffer)
                            Me.dtsAllTable.Tables(0).Rows(num).Item("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                        Else
                            Me.dtsAllTable.Tables(0).Rows(num).Item("TaxV") = TaxValue
                            Me.dtsAllTable.Tables(0).Rows(num).Item("TotalPrice") = (ProductPrice + TaxValue - DiscounValue + ServiceValue) * IIf(QtyInBuffer = "", 1, QtyInBuffer)
                            Me.dtsAllTable.Tables(0).Rows(num).Item("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                        End If
                        Me.dtsAllTable.Tables(0).Rows(num).Item("Quantity") = IIf(QtyInBuffer = "", 1, QtyInBuffer)
                        dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(num).Item("SalePrice")
                        Me.dtsAllTable.Tables(0).Rows(num).Item("G_ID") = nButtonGroupID
                        Me.dtsAllTable.Tables(0).Rows(num).Item("Price_Type") = TypePrice
                        If dtInformation(0).Item("P_Cost").Equals(DBNull.Value) Then
                            Me.dtsAllTable.Tables(0).Rows(num).Item("P_Cost") = 0
                        Else
                            Me.dtsAllTable.Tables(0).Rows(num).Item("P_Cost") = dtInformation(0).Item("P_Cost")
                        End If
                        Me.dtsAllTable.Tables(0).Rows(num).Item("OfferQty") = prvOfferQty
                        Me.dtsAllTable.Tables(0).Rows(num).Item("OfferPrice") = prvOfferPrice
                        SelectedRowIndex = num
                        Me.nformationOFOrdersGV.Rows(num).Selected = True
                        MoneyRequired()
                        Me.tbBarCode.Focus()

                        QtyInBuffer = ""
                        lblQtyInBuffer.Text = ""
                        Exit Sub
                    End If
                End If
                ' On the normal path the rates come from the item. ServicePerc is zero whenever
                ' nR_ID is -1, and the same rule applies to ServicesV below.
                DiscounPerc = Val(dtInformation(0).Item("P_Discount"))
                If nR_ID <> -1 Then
                    ServicePerc = dtInformation(0).Item("P_Services")
                Else
                    ServicePerc = 0
                End If
                TaxPerc = dtInformation(0).Item("P_Tax")
                If InterfaceLanguage = InterfaceArabic Then

                    dRow.Item("ItemName") = dtInformation(0).Item("P_ADesc")
                Else
                    dRow.Item("ItemName") = dtInformation(0).Item("P_EDesc")
                End If
                dRow.Item("DiscountV") = DiscounValue * QtyOfBarcode
                dRow.Item("Discount") = DiscounPerc
                sItemName = dRow.Item("ItemName")
                dRow.Item("Unit_No") = dtInformation(0).Item("P_Unit_No")

                ' Lines whose name starts with Co_ disable later discount changes.
                If dRow.Item("ItemName").ToString.StartsWith("Co_") Then
                    bEnableChangeDiscount = False
                Else
                    bEnableChangeDiscount = True
                End If
                ' A typed price was kept tax-inclusive above. Dividing by (TaxPerc + 1) here turns
                ' it into the pre-tax SalePrice.
                If IsZeroPrice Then
                    ProductPrice = ProductPrice / (TaxPerc + 1)
                End If
                dRow.Item("P_Cost") = dtInformation(0).Item("P_Cost")
                dRow.Item("SalePrice") = ProductPrice
                dRow.Item("SalePrice") = ProductPrice
                dRow.Item("P2") = ProductPrice2
                dRow.Item("IsReplP1P2") = IsReplacePrice
                dRow.Item("Tax") = TaxPerc
                ' Stock is stored formatted to one decimal, or as 0 when the item has none.
                If dtInformation(0).Item("P_Current_Qnty").Equals(DBNull.Value) Then
                    dRow.Item("P_Current_Qnty") = 0
                Else
                    dRow.Item("P_Current_Qnty") = Format(dtInformation(0).Item("P_Current_Qnty"), "0.0")
                End If
                If nR_ID <> -1 Then
                    dRow.Item("ServicesV") = ServiceValue * QtyOfBarcode
                Else
                    dRow.Item("ServicesV") = 0
                End If
                dRow.Item("Services") = ServicePerc
                dRow.Item("Barcode") = dtInformation(0).Item("P_Barcode")
                ' Totals scale with the quantity. Without IsReplacePrice, TotalPrice =
                ' QtyOfBarcode × (ProductPrice + TaxValue − DiscounValue + ServiceValue), so
                ' quantity 2 at 10 plus 1.5 tax gives 23. With IsReplacePrice, tax is left out and
                ' TaxV is 0.
                If IsReplacePrice Then
                    dRow.Item("TaxV") = 0
                    dRow.Item("TotalPrice") = (ProductPrice - DiscounValue + ServiceValue) * QtyOfBarcode
                    dRow.Item("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                Else
                    dRow.Item("TaxV") = TaxValue * QtyOfBarcode
                    dRow.Item("TotalPrice") = (ProductPrice + TaxValue - DiscounValue + ServiceValue) * QtyOfBarcode
                    dRow.Item("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                End If
                ' For any customer whose SelectedValue is not 1, PriceItemNew receives the line
                ' total and GetSubCatForBarcode is called. If CustIsTrue is then True, the method
                ' returns before the row is inserted and before the end-of-scan cleanup.
                If cmdCustumerName.SelectedValue <> 1 Then
                    PriceItemNew = dRow.Item("TotalPrice")
                    CustIsTrue = False
                    GetSubCatForBarcode(Me.tbBarCode.Text.Trim)
                    If CustIsTrue Then
                        Return

                    End If
                    CustIsTrue = False
                End If
                dRow.Item("Quantity") = QtyOfBarcode

                ' When arrSetting(137) and arrSetting(221) are both on, the scanned quantities of
                ' items with a positive P_Points accumulate in PointCounter.
                If arrSetting(137) Then
                    If arrSetting(221) Then
                        If dtInformation(0).Item("P_Points") > 0 Then
                            PointCounter = PointCounter + QtyOfBarcode
                        End If
                    End If
                End If

                ' Once PointCounter exceeds arrSetting(207), the counter resets. This new line
                ' becomes one unit whose price, tax and service fields are set to 0.0001, its name
                ' gets the (FREE) tag, and the order information form is shown as paid.
                If cmdCustumerName.SelectedValue <> 1 Then
                    If PointCounter > 0 Then
                        If PointCounter > CInt(arrSetting(207)) Then
                            PointCounter = 0

                            dRow.Item("Quantity") = 1
                            dRow.Item("TotalPrice") = 0.0001
                            dRow.Item("UnitPriceWithTDS") = 0.0001
                            dRow.Item("SalePrice") = 0.0001
                            dRow.Item("TaxV") = 0.0001
                            dRow.Item("Tax") = 0.0001
                            dRow.Item("ServicesV") = 0.0001
                            dRow.Item("ItemName") = dRow.Item("ItemName") & " (FREE) "
                            ofrm_OrderInformation.IsVisible = True
                            ofrm_OrderInformation.setimagePayed(True)

                        End If

                    End If
                End If

                ' The discount ceiling for the new line is the pre-tax price times the quantity,
                ' for example 2 × 10 = 20.
                dMaxDiscountForSelectedItem = QtyOfBarcode * ProductPrice
                dRow.Item("P_ID") = dtInformation(0).Item("P_ID")
                ' G_ID takes the item's subcategory number.
                dRow.Item("G_ID") = dtInformation(0).Item("P_SubCat_No")
                dRow.Item("Price_Type") = TypePrice
                If Me.nformationOFOrdersGV.Rows.Count > 0 Then
                    ' IndexRow continues from the highest IndexRow in the table; an empty
                    ' grid starts at 1.
                    dRow.Item("IndexRow") = dtsAllTable.Tables(0).Compute("MAX(IndexRow)", "") + 1
                Else
                    dRow.Item("IndexRow") = 1
                End If
                dRow.Item("OfferQty") = prvOfferQty
                dRow.Item("OfferPrice") = prvOfferPrice
                dRow.Item("EBT") = dtInformation(0).Item("EBT")

                ' Only the merge paths in the Catch set bIsFindItemInGV and nIndexOfRow. These
                ' decide which line is selected afterwards.
                Dim bIsFindItemInGV As Boolean = False
                Dim nIndexOfRow As Integer = 0
                Me.SelectedRowIndex = 0
                Try
                    ' The new line goes to index 0 of the table, which is why SelectedRowIndex is
                    ' 0 and grid row 0 is selected. If the insert or any step after it throws, the
                    ' Catch adds the scan to an existing matching line instead, one with the same
                    ' name as sItemName, barcode, price type and SalePrice.
                    Me.dtsAllTable.Tables(0).Rows.InsertAt(dRow, 0)
                    CheckLessLimitOfRequest(dtInformation(0).Item("P_Current_Qnty") - dRow.Item("Quantity"), dtInformation(0).Item("P_Min_Qnty"), dtInformation(0).Item("P_ADesc"))
                    Me.nformationOFOrdersGV.Rows(0).Selected = True
                    Me.nformationOFOrdersGV.FirstDisplayedScrollingRowIndex = SelectedRowIndex
                Catch exInsert As System.Exception
                    Dim OfferPriceeeeeeeeeeee1 As New DataTable
                    Try
                        OfferPriceeeeeeeeeeee1 = POSBuissnes.Offer.SelectOfferForItemNew(Me.tbBarCode.Text.Trim, CompID, LocalBranchNo)
                    Catch ex As Exception

                    End Try
                    ' With an item offer flagged ChoseItems, the merge applies the same bundle
                    ' split as the quantity-edit path but adds the full QtyOfBarcode. For example,
                    ' 5 already on the line plus 2 scanned, with OfferQty 3, gives 7, split into 6
                    ' + 1. When offer rows exist without that flag, no line is merged.
                    If OfferPriceeeeeeeeeeee1.Rows.Count > 0 Then
                        If OfferPriceeeeeeeeeeee1.Rows(0).Item("ChoseItems").ToString = "True" Then
                            For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                Dim iSalePrice As Double = 0
                                Dim iSalePrice2 As Double = 0
                                Dim firstqnt As Integer
                                Dim SecondQnt As Integer
                                If dtsAllTable.Tables(0).Rows(i).Item("ItemName") = sItemName AndAlso dtsAllTable.Tables(0).Rows(i).Item("Barcode") = dtInformation(0).Item("P_Barcode") AndAlso dtsAllTable.Tables(0).Rows(i).Item("Price_Type") = TypePrice AndAlso dtsAllTable.Tables(0).Rows(i).Item("SalePrice") = ProductPrice Then


                                    dtsAllTable.Tables(0).Rows(i).Item("Quantity") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") + QtyOfBarcode
                                    If OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferQty").ToString <= dtsAllTable.Tables(0).Rows(i).Item("Quantity") Then
                                        firstqnt = (Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) \ Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferQty").ToString)) * Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferQty").ToString)
                                        SecondQnt = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) - firstqnt
                                        If firstqnt > 0 Then
                                            If CompanyIncludeTax Then
                                                If Not SalePriceType = 1 Then
                                                    iSalePrice = (Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferPrice"))) / Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferQty"))
                                                Else
                                                    iSalePrice = (Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferPrice"))) / Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferQty"))
                                                    iSalePrice = iSalePrice / (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax").ToString) + 1)
                                                End If
                                            Else
                                                iSalePrice = (Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferPrice"))) / Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferQty"))
                                                iSalePrice = iSalePrice / (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax").ToString) + 1)
                                            End If
                                        End If


                                        If SecondQnt > 0 Then
                                            Dim dtdtd As DataTable = POSBuissnes.Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i).Item("Barcode").ToString, CompID, LocalBranchNo).Tables(0)
                                            iSalePrice2 = dtdtd.Rows(0).Item("P_Price1").ToString
                                        End If
                                        prvOfferQty = Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferQty").ToString)
                                        prvOfferPrice = Val(OfferPriceeeeeeeeeeee1.Rows(0).Item("OfferPrice"))
                                    Else
                                        iSalePrice = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice"))
                                        firstqnt = Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                                    End If
                                    DiscounPerc = dtsAllTable.Tables(0).Rows(i).Item("Discount")
                                    If nR_ID <> -1 Then
                                        ServicePerc = dtsAllTable.Tables(0).Rows(i).Item("Services")
                                    Else
                                        ServicePerc = 0
                                    End If
                                    TaxPerc = dtsAllTable.Tables(0).Rows(i).Item("Tax")
                                    ' The total again reduces to B × (1 + TaxPerc − DiscounPerc +
                                    ' ServicePerc), where B is the bundle amount plus the
                                    ' remainder amount. dRow only carries the figures into the
                                    ' existing line.
                                    If IsReplacePrice Then
                                        dRow.Item("TotalPrice") = (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) - DiscounValue + ServiceValue
                                        dRow.Item("UnitPriceWithTDS") = ProductPrice
                                        dtsAllTable.Tables(0).Rows(i).Item("TaxV") = 0
                                    Else
                                        dRow.Item("TotalPrice") = (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) + ((iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (TaxPerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)) - ((iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (DiscounPerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)) + (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (ServicePerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)
                                        dRow.Item("UnitPriceWithTDS") = ProductPrice * (1 + TaxPerc)
                                        dtsAllTable.Tables(0).Rows(i).Item("TaxV") = (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (1 + TaxPerc) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)
                                    End If

                                    dMaxDiscountForSelectedItem = (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) + ((iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (TaxPerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)) - ((iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (DiscounPerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)) + (iSalePrice * firstqnt + iSalePrice2 * SecondQnt) * (ServicePerc + 1) - (iSalePrice * firstqnt + iSalePrice2 * SecondQnt)
                                    dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = dRow.Item("TotalPrice")
                                    dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = dRow.Item("UnitPriceWithTDS")
                                    dtsAllTable.Tables(0).Rows(i).Item("P2") = ProductPrice2
                                    dtsAllTable.Tables(0).Rows(i).Item("IsReplP1P2") = IsReplacePrice
                                    dtsAllTable.Tables(0).Rows(i).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                    dtsAllTable.Tables(0).Rows(i).Item("OfferQty") = prvOfferQty
                                    dtsAllTable.Tables(0).Rows(i).Item("OfferPrice") = prvOfferPrice
                                    If nR_ID <> -1 Then
                                        dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                    Else
                                        dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = 0
                                    End If
                                    nIndexOfRow = i
                                    bIsFindItemInGV = True
                                    CheckLessLimitOfRequest(dtInformation(0).Item("P_Current_Qnty") - Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")), dtInformation(0).Item("P_Min_Qnty"), dtInformation(0).Item("P_ADesc"))
                                    Exit For
                                End If
                            Next


                        End If
                    Else
                        ' Without any item offer, the matching line's quantity grows by
                        ' QtyOfBarcode and its totals are recomputed at the plain unit price, with
                        ' the offer fields cleared. For 1 existing plus 2 scanned at 10 plus 1.5
                        ' tax, the total becomes 3 × 11.5 = 34.5.
                        For j As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                            If dtsAllTable.Tables(0).Rows(j).Item("ItemName") = sItemName AndAlso dtsAllTable.Tables(0).Rows(j).Item("Barcode") = dtInformation(0).Item("P_Barcode") AndAlso dtsAllTable.Tables(0).Rows(j).Item("Price_Type") = TypePrice AndAlso dtsAllTable.Tables(0).Rows(j).Item("SalePrice") = ProductPrice Then
                                dtsAllTable.Tables(0).Rows(j).Item("Quantity") = dtsAllTable.Tables(0).Rows(j).Item("Quantity") + QtyOfBarcode
                                DiscounPerc = dtsAllTable.Tables(0).Rows(j).Item("Discount")
                                If nR_ID <> -1 Then
                                    ServicePerc = dtsAllTable.Tables(0).Rows(j).Item("Services")
                                Else
                                    ServicePerc = 0
                                End If
                                TaxPerc = dtsAllTable.Tables(0).Rows(j).Item("Tax")
                                If IsReplacePrice Then
                                    dRow.Item("TotalPrice") = (ProductPrice - DiscounValue + ServiceValue) * dtsAllTable.Tables(0).Rows(j).Item("Quantity")
                                    dRow.Item("UnitPriceWithTDS") = ProductPrice
                                    dtsAllTable.Tables(0).Rows(j).Item("TaxV") = 0
                                Else
                                    dRow.Item("TotalPrice") = (ProductPrice + TaxValue - DiscounValue + ServiceValue) * dtsAllTable.Tables(0).Rows(j).Item("Quantity")
                                    dRow.Item("UnitPriceWithTDS") = ProductPrice * (1 + TaxPerc)
                                    dtsAllTable.Tables(0).Rows(j).Item("TaxV") = TaxValue * dtsAllTable.Tables(0).Rows(j).Item("Quantity")

                                End If

                                dMaxDiscountForSelectedItem = ProductPrice * dtsAllTable.Tables(0).Rows(j).Item("Quantity")

                                dtsAllTable.Tables(0).Rows(j).Item("TotalPrice") = dRow.Item("TotalPrice")
                                dtsAllTable.Tables(0).Rows(j).Item("UnitPriceWithTDS") = dRow.Item("UnitPriceWithTDS")
                                dtsAllTable.Tables(0).Rows(j).Item("P2") = ProductPrice2
                                dtsAllTable.Tables(0).Rows(j).Item("IsReplP1P2") = IsReplacePrice
                                dtsAllTable.Tables(0).Rows(j).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(j).Item("Quantity")
                                dtsAllTable.Tables(0).Rows(j).Item("OfferQty") = 0
                                dtsAllTable.Tables(0).Rows(j).Item("OfferPrice") = 0


                                If nR_ID <> -1 Then
                                    dtsAllTable.Tables(0).Rows(j).Item("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(j).Item("Quantity")
                                Else
                                    dtsAllTable.Tables(0).Rows(j).Item("ServicesV") = 0
                                End If
                                nIndexOfRow = j
                                bIsFindItemInGV = True

                                CheckLessLimitOfRequest(dtInformation(0).Item("P_Current_Qnty") - Val(dtsAllTable.Tables(0).Rows(j).Item("Quantity")), dtInformation(0).Item("P_Min_Qnty"), dtInformation(0).Item("P_ADesc"))
                                ' The points check repeats for a merged line. Over the
                                ' arrSetting(207) threshold, the line drops to one unit at 0.0001
                                ' values and the order information form is marked paid.
                                If cmdCustumerName.SelectedValue <> 1 Then
                                    If PointCounter > 0 Then
                                        If PointCounter > CInt(arrSetting(207)) Then
                                            PointCounter = 0

                                            dtsAllTable.Tables(0).Rows(j).Item("Quantity") = 1
                                            dtsAllTable.Tables(0).Rows(j).Item("TotalPrice") = 0.0001
                                            dtsAllTable.Tables(0).Rows(j).Item("UnitPriceWithTDS") = 0.0001
                                            dtsAllTable.Tables(0).Rows(j).Item("TaxV") = 0.0001
                                            dtsAllTable.Tables(0).Rows(j).Item("SalePrice") = 0.0001
                                            dtsAllTable.Tables(0).Rows(j).Item("Tax") = 0.0001
                                            dtsAllTable.Tables(0).Rows(j).Item("Services") = 0.0001
                                            ofrm_OrderInformation.setimagePayed(True)

                                        End If
                                    End If
                                End If
                                Exit For
                            End If
                        Next
                    End If


                Finally
                End Try
                ' nRowCount holds the index of the last line, one less than the row count.
                Me.nRowCount = Me.dtsAllTable.Tables(0).Rows.Count - 1

                ButtonItemID = dtInformation(0).Item("P_SubCat_No")
                ' After a merge, the merged line becomes the selected and first visible row, and
                ' sItemName is refreshed from it. Otherwise the selection set after inserting at
                ' index 0 stands.
                If bIsFindItemInGV Then
                    Try

                        Me.nformationOFOrdersGV.Rows(nIndexOfRow).Selected = True
                        SelectedRowIndex = nIndexOfRow
                        sItemName = dtsAllTable.Tables(0).Rows(nIndexOfRow).Item("ItemName").ToString
                        Me.nformationOFOrdersGV.FirstDisplayedScrollingRowIndex = SelectedRowIndex
                    Finally

                    End Try
                End If
                ' The last-invoice and change labels are hidden once a new item is on the order.
                Me.tbBarCode.Focus()
                lbl_LastInvoiceValue.Visible = False
                lbl_Change.Visible = False
                lbl_ChangeValue.Visible = False
                ' ButtonItemID and ButtonGroupID both follow the scanned item's subcategory.
                ButtonGroupID = dtInformation(0).Item("P_SubCat_No")
                MoneyRequired()
            Else
                ' No item was found. Scale codes get a fixed tone sequence and the unknown-barcode
                ' message.
                Dim frmErrors As New frm_ErrorsPage(True)
                If isReailBarcode Then
                    Console.Beep(200, 200)
                    Console.Beep(200, 200)
                    Console.Beep(1100, 200)
                    Console.Beep(1100, 200)
                    Console.Beep(1100, 600)
                    frmErrors.ErrorMsg = ChangeMessages("UknownBarcodenumber")
                Else
                    ' When ShowSearchFromBarcode is on, text of five characters or fewer, or
                    ' non-numeric text, opens a name search. A confirmed choice replaces the text
                    ' with the chosen barcode. Unless CustIsTrue is then True, the choice is fed
                    ' back through tbBarCode_KeyDown with a synthetic Enter key. CustIsTrue is
                    ' reset and recomputed only for customers other than 1. The method returns
                    ' whether or not an item was chosen, without showing the error form.
                    If (Me.tbBarCode.Text.Trim.Length <= 5 Or Not IsNumeric(Me.tbBarCode.Text.Trim)) And ShowSearchFromBarcode Then

                        Using fSearch As New frm_SearchAboutItemByPartOfName(tbBarCode.Text.Trim, False, 1)

                            ' The quantity column is hidden in the search grid.
                            fSearch.GV_ItemInformationByName.Columns("Col_Qty").Visible = False

                            fSearch.ShowDialog()
                            If fSearch.isDoneAndSave Then
                                Me.tbBarCode.Text = fSearch.sBarcode
                                If cmdCustumerName.SelectedValue <> 1 Then
                                    CustIsTrue = False
                                    GetSubCatForBarcode(Me.tbBarCode.Text.Trim)
                                End If
                                If Not CustIsTrue Then

                                    Dim e2 As New KeyEventArgs(Keys.Enter)
                                    Me.tbBarCode_KeyDown(tbBarCode, e2)
                                End If
                            End If


                            fSearch.Dispose()

                        End Using

                        Me.tbBarCode.Focus()
                        frmErrors.Dispose()
                        frmErrors.Close()

                        Exit Sub

                    End If
                    ' Any other unknown text is appended to ItemKnow.log in the current directory,
                    ' with the first and last scanned text and the time. The StreamWriter in
                    ' append mode creates the file when it is missing, so both branches write the
                    ' same record.
                    Dim str As String = IO.Directory.GetCurrentDirectory() & "\ItemKnow.log"
                    If File.Exists(str) Then
                        Dim sw As New StreamWriter(str, True)
                        sw.WriteLine("BarcodeFirst     : " & BarCodeFirst)
                        sw.WriteLine("BarcodeLast     : " & Me.tbBarCode.Text.Trim())
                        sw.WriteLine("Date     : " & System.DateTime.Now())
                        sw.WriteLine("")
                        sw.WriteLine("-----------------------------------------------------------------------------------")
                        sw.WriteLine("")
                        sw.Close()
                    Else
                        Dim sw As New StreamWriter(str, True)
                        sw.WriteLine("BarcodeFirst     : " & BarCodeFirst)
                        sw.WriteLine("BarcodeLast     : " & Me.tbBarCode.Text.Trim())
                        sw.WriteLine("Date     : " & System.DateTime.Now())
                        sw.WriteLine("")
                        sw.WriteLine("-----------------------------------------------------------------------------------")
                        sw.WriteLine("")
                        sw.Close()
                    End If
                    frmErrors.ErrorMsg = ChangeMessages("BarcodeIncorrectPleaseTryAgain")
                End If
                ' For a 13-character scale-prefixed code, the error form receives characters three
                ' to seven, so 2112345012505 gives 12345. Other text is passed whole.
                If Me.tbBarCode.Text.Length = 13 Then
                    frmErrors.barcode = IIf((Me.tbBarCode.Text.Trim.StartsWith("25") Or Me.tbBarCode.Text.Trim.StartsWith("24") Or Me.tbBarCode.Text.StartsWith("23") Or Me.tbBarCode.Text.Trim.StartsWith("22") Or Me.tbBarCode.Text.Trim.StartsWith("21") Or Me.tbBarCode.Text.Trim.StartsWith("0000000")), Me.tbBarCode.Text.Trim.Substring(2, 5), Me.tbBarCode.Text.Trim)
                Else
                    frmErrors.barcode = Me.tbBarCode.Text.Trim
                End If
                ' BarCodeFirst is cleared after it has been logged.
                BarCodeFirst = Nothing

                Console.Beep(1100, 200)
                Console.Beep(1100, 200)
                Console.Beep(1100, 600)
                PlayAudioMethod("BarcodeNumberIsNotDefined.wav")




                ' The error form's add-item permission and password come from the cashier's first
                ' row. A null or empty password becomes 0. A null or empty AllowAddNewItem leaves
                ' both properties unset.
                If Not IsDBNull(dtCashier.Rows(0).Item("AllowAddNewItem")) Then
                    If Not dtCashier.Rows(0).Item("AllowAddNewItem").ToString = "" Then
                        frmErrors.AlowTooInsertOperation = dtCashier.Rows(0).Item("AllowAddNewItem")
                        If Not IsDBNull(dtCashier.Rows(0).Item("PWAddNewItem")) Then
                            If dtCashier.Rows(0).Item("PWAddNewItem") = "" Then
                                frmErrors.PWInsertOperation = 0
                            Else
                                frmErrors.PWInsertOperation = dtCashier.Rows(0).Item("PWAddNewItem")
                            End If
                        Else
                            frmErrors.PWInsertOperation = 0
                        End If
                    End If
                End If
                frmErrors.ShowDialog()
                frmErrors.Dispose()

            End If


            ' At the end of the scan, a name label is added to the panel showing the item name and
            ' its unit price to three decimals, leaving out tax under IsReplacePrice. For example,
            ' 10 plus 1.5 tax shows 11.500.
            Me.tbBarCode.Clear()
            Dim lblnew As New Label

            lblnew.BackColor = Color.Transparent
            lblnew.ForeColor = Color.Black
            lblnew.Font = New System.Drawing.Font("Tahoma", 25.0!, System.Drawing.FontStyle.Bold)
            lblnew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            lblnew.Dock = DockStyle.Top
            lblnew.Name = "lblItemName"
            lblnew.Size = New System.Drawing.Size(571, 100)
            lblnew.Text = ""
            ' The label's text colour is built from arrSetting(93) through Color.FromArgb.
            lblnew.ForeColor = System.Drawing.Color.FromArgb(arrSetting(93).ToString)
            itemOfGroupPNL.Controls.Add(lblnew)
            If dtInformation.Rows.Count > 0 Then
                If InterfaceLanguage = InterfaceArabic Then
                    lblnew.Text = dtInformation(0).Item("P_ADesc")
                Else
                    lblnew.Text = dtInformation(0).Item("P_EDesc")
                End If
                If IsReplacePrice Then
                    lblnew.Text = lblnew.Text + "           " + Val(ProductPrice - DiscounValue + ServiceValue).ToString("0.000")
                Else
                    lblnew.Text = lblnew.Text + "           " + Val(ProductPrice + TaxValue - DiscounValue + ServiceValue).ToString("0.000")
                End If
            End If

            Me.tbBarCode.Focus()
            ComboNameForFlaver = ""
            ' dtInformation and the quantity buffer are cleared for the next scan, and the
            ' price-type and store pickers are hidden.
            dtInformation = Nothing


            QtyInBuffer = ""
            lblQtyInBuffer.Text = ""
            cmbTypePrice.Visible = False
            cmbStore.Visible = False
            ' For customers other than 1, PointCounter is copied to ParamCounterOfQty.
            If cmdCustumerName.SelectedValue <> 1 Then
                ParamCounterOfQty = PointCounter
            End If
        End If
    End Sub

End Class
