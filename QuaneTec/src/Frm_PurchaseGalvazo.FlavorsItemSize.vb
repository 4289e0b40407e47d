' Adds a multi-layer ("flavours") item to the purchase lines held in dtsAllTable.Tables(0) and
' shown in GV_InformationOFOrders. A barcode is first checked against a count and cost summary.
' Only an item that passes gets its layer data. If the layer record has ShowInPurchases set, the
' frm_Flavors dialog builds a composite item. Otherwise the item is looked up from the button
' group and item ids held on the form. Each path either inserts a new line at the top with
' quantity 1 or merges into an existing line, raising its quantity and scaling its totals; the
' method reads and writes shared state such as ProductPrice, the percentage and value fields,
' SelectedRowIndex, dMaxDiscountForSelectedItem and modGame.sItemName, and any error is caught and
' dropped.
Imports Newtonsoft.Json
Imports QuaneTec.modGame
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports POSBuissnes
Imports System.Data.OleDb
Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Barcode has no declared type, so it is passed on as Object, and the comparisons on row items
    ''' below are late-bound.
    ''' </summary>
    Public Sub GetTheFlavorsItemSize(ByVal Barcode)
        ' This outer Try catches every exception, so a missing column, an empty result table or a
        ' failed conversion ends the method without a message.
        Try
            Dim Dt_Check_Item_Is_Avaiable As New DataTable
            ' Only row 0 of the returned summary is read. If the table has no rows, Rows(0) throws
            ' and the outer Catch ends the method.
            Dt_Check_Item_Is_Avaiable = Rest.Get_CountOfFlavorsItem(Barcode, False, CompID, LocalBranchNo)
            Dim bIsDisplayFlaversList = False
            ' The flavours list is used only when Count_Item is above 1 and either
            ' CountOfAnotherItem is positive or SumOfTotalItemCost is non-null and positive. For
            ' example, Count_Item 3, CountOfAnotherItem 0 and SumOfTotalItemCost 25 passes, but
            ' Count_Item 1 fails whatever the other two hold.
            If Dt_Check_Item_Is_Avaiable.Rows(0).Item("Count_Item") > 1 Then

                If (Dt_Check_Item_Is_Avaiable.Rows(0).Item("CountOfAnotherItem") > 0) Then

                    bIsDisplayFlaversList = True

                ElseIf Not (Dt_Check_Item_Is_Avaiable.Rows(0).Item("SumOfTotalItemCost").Equals(DBNull.Value)) AndAlso (Dt_Check_Item_Is_Avaiable.Rows(0).Item("SumOfTotalItemCost") > 0) Then

                    bIsDisplayFlaversList = True
                End If

            End If

            If bIsDisplayFlaversList = True Then
                Dim nFlavors As DataTable
                ' The layer data is fetched by barcode and StoreNo. Only row 0 is used, and it
                ' must report a positive NumberOfLayer.
                nFlavors = POSBuissnes.Purchase.nFlavorsLayer(Barcode, StoreNo)
                If nFlavors.Rows.Count > 0 Then
                    If nFlavors.Rows(0).Item("NumberOfLayer") > 0 Then
                        modGame.nProductID = nFlavors.Rows(0).Item("P_ID")
                        ' dMaxDiscountForSelectedItem is seeded from the item's last cost. A
                        ' ComboNameForFlaver starting with "*C" keeps lastcost as it is. Otherwise
                        ' the value is formatted to three decimals, and tax is added first when
                        ' CB_CostWithOutTax is checked.
                        If Not ComboNameForFlaver = "" AndAlso ComboNameForFlaver.ToString().StartsWith("*C") Then
                            dMaxDiscountForSelectedItem = nFlavors.Rows(0).Item("lastcost")
                        Else
                            If CB_CostWithOutTax.Checked Then
                                ' With lastcost 10 and P_Tax 0.15, this gives 10 * 1.15 = 11.5,
                                ' formatted as "11.500".
                                dMaxDiscountForSelectedItem = Val(nFlavors.Rows(0).Item("lastcost") * (1 + nFlavors.Rows(0).Item("P_Tax"))).ToString("N3")
                            Else

                                dMaxDiscountForSelectedItem = Val(nFlavors.Rows(0).Item("lastcost")).ToString("N3")
                            End If

                        End If

                        If nFlavors.Rows(0).Item("ShowInPurchases") Then

                            ' In Visual Basic CInt(True) is -1 and CInt(False) is 0, so the dialog
                            ' receives -1 or 0. The same convention is passed to
                            ' dtGetItemsInformation in the other branch.
                            Using Frm_x As New frm_Flavors(CInt(CB_CostWithOutTax.Checked))
                                Frm_x.bIsPurchaseFlavers = True
                                Frm_x.ShowDialog()
                                ' Nothing is added when the dialog closes without a save or
                                ' returns an empty barcode.
                                If Frm_x.bIsSaveClick = True Then
                                    If Frm_x.sNewBarcode <> "" Then

                                        Dim dtItemInfo As DataTable

                                        ' Item details are fetched for the branch chosen in
                                        ' cmbBranches, while the count check above used
                                        ' LocalBranchNo.
                                        dtItemInfo = Rest.GetItemInformationByBarcode(Frm_x.sNewBarcode, CompID, cmbBranches.SelectedValue)

                                        If dtItemInfo.Rows.Count > 0 Then
                                            Try
                                                Dim newR As DataRow = dtsAllTable.Tables(0).NewRow

                                                newR("ItemName") = Frm_x.sNewName

                                                If CB_CostWithOutTax.Checked Then
                                                    ' The flavour total includes tax, so it is divided
                                                    ' out when costs are kept without tax. For example,
                                                    ' a total of 115 with P_Tax 0.15 gives 115 / 1.15 =
                                                    ' 100.
                                                    ProductPrice = (Frm_x.TotalFlavors) / (1 + dtItemInfo.Rows(0)("P_Tax"))

                                                Else
                                                    ProductPrice = Frm_x.TotalFlavors
                                                End If

                                                ' Only a zero price looks for an existing line. A
                                                ' nonzero flavour total always adds a new line.
                                                If ProductPrice = 0 Then

                                                    For Z = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                                        ' A line with the same trimmed name and barcode
                                                        ' throws the marker exception. The filtered Catch
                                                        ' below then merges into that line, and newR is
                                                        ' never added.
                                                        If dtsAllTable.Tables(0).Rows(Z)("ItemName").ToString.Trim = Frm_x.sNewName.Trim And dtsAllTable.Tables(0).Rows(Z)("Barcode").ToString.Trim = Frm_x.sNewBarcode.Trim() Then
                                                            Throw New Exception("Exception in Throw Exception With Catch")
                                                        End If

                                                    Next

                                                    ' The user is asked for a price because the flavour
                                                    ' total was zero.
                                                    Using frm_Price = New frm_EnterPrice
                                                        frm_Price.ShowDialog()

                                                        Dim resPrice As String = frm_Price.returnVlue.ToString()

                                                        ' A non-numeric entry makes CDbl throw. The Catch
                                                        ' below does not take that exception, so no line is
                                                        ' changed.
                                                        If CDbl(resPrice) > 0 Then
                                                            If CB_CostWithOutTax.Checked Then

                                                                ' resPrice is a string, and the late-bound division
                                                                ' converts it. For example, "23" with P_Tax 0.15
                                                                ' gives 20.
                                                                ProductPrice = resPrice / (1 + dtItemInfo.Rows(0)("P_Tax"))

                                                            Else

                                                                ProductPrice = resPrice
                                                            End If
                                                        Else

                                                            ' A zero or negative entry abandons the add. No line
                                                            ' is inserted, the price-type controls are hidden
                                                            ' and the method returns, skipping the final grid
                                                            ' reselection.
                                                            MoneyRequiredRet()
                                                            cmbTypePrice.Visible = False
                                                            Panel7.Visible = False
                                                            btn_HideItems.Visible = False
                                                            Exit Sub
                                                        End If

                                                        frm_Price.Dispose()

                                                    End Using
                                                End If


                                                ' Flavour composites get no discount, while the
                                                ' service and tax percentages come from the item
                                                ' record.
                                                DiscounPerc = 0
                                                ServicePerc = dtItemInfo.Rows(0)("P_Services")
                                                TaxPerc = dtItemInfo.Rows(0)("P_Tax")


                                                newR("TotalPrice") = ProductPrice
                                                newR("UnitPriceWithTDS") = ProductPrice
                                                newR("SalePrice") = ProductPrice
                                                newR("IsReplP1P2") = IsReplacePrice
                                                ' DiscounValue, TaxValue and ServiceValue are copied
                                                ' as the form currently holds them. They are not
                                                ' computed in this method.
                                                newR("DiscountV") = DiscounValue
                                                newR("TaxV") = TaxValue
                                                newR("ServicesV") = ServiceValue
                                                newR("Barcode") = Frm_x.sNewBarcode
                                                newR("P_ID") = dtItemInfo.Rows(0)("P_ID")
                                                newR("G_ID") = dtItemInfo.Rows(0)("P_SubCat_No")
                                                newR("Unit_No") = dtItemInfo.Rows(0).Item("P_Unit_No")


                                                newR("Tax") = TaxPerc
                                                newR("Services") = ServicePerc
                                                newR("Discount") = DiscounPerc
                                                newR("Price_Type") = typePrice
                                                If dtItemInfo.Rows(0)("P_Cost").Equals(DBNull.Value) Then
                                                    newR("P_Cost") = 0
                                                Else
                                                    newR("P_Cost") = dtItemInfo.Rows(0)("P_Cost")
                                                End If


                                                ' Here IndexRow is the row count plus one, so 4
                                                ' existing lines give 5. The button path instead
                                                ' uses the largest IndexRow plus one.
                                                newR("IndexRow") = dtsAllTable.Tables(0).Rows.Count + 1

                                                newR("Quantity") = 1

                                                ' Inserting at position 0 puts the new line at the
                                                ' top. SelectedRowIndex and the grid selection are
                                                ' both set to 0 to match.
                                                dtsAllTable.Tables(0).Rows.InsertAt(newR, 0)
                                                SelectedRowIndex = 0

                                                GV_InformationOFOrders.Rows(0).Selected = True
                                                ' For a single new line, the discount ceiling is
                                                ' just the unit price.
                                                dMaxDiscountForSelectedItem = ProductPrice

                                            Catch ex As Exception When ex.Message = "Exception in Throw Exception With Catch"
                                                ' Merge path, reached only by the deliberate throw
                                                ' above. It matches on ItemName only,
                                                ' not barcode, and updates only the first match.
                                                For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                                    ' The merge stops at the first line whose name
                                                    ' equals the flavour name. That index then becomes
                                                    ' SelectedRowIndex.
                                                    If dtsAllTable.Tables(0).Rows(i)("ItemName") = Frm_x.sNewName Then
                                                        dtsAllTable.Tables(0).Rows(i).Item("Quantity") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") + 1
                                                        ProductPrice = dtsAllTable.Tables(0).Rows(i)("SalePrice")

                                                        DiscounPerc = dtItemInfo.Rows(0)("P_Discount")
                                                        ServicePerc = dtItemInfo.Rows(0)("P_Services")
                                                        TaxPerc = dtItemInfo.Rows(0)("P_Tax")
                                                        ' Totals are rescaled from the line's own SalePrice.
                                                        ' For example, quantity 2 rising to 3 at SalePrice 5
                                                        ' gives TotalPrice 15, and DiscountV, TaxV and
                                                        ' ServicesV become 3 times the held values.
                                                        dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * ProductPrice
                                                        dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = ProductPrice
                                                        dtsAllTable.Tables(0).Rows(i).Item("SalePrice") = ProductPrice
                                                        dtsAllTable.Tables(0).Rows(i).Item("DiscountV") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * DiscounValue
                                                        dtsAllTable.Tables(0).Rows(i).Item("TaxV") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * TaxValue
                                                        dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * ServiceValue
                                                        ' The ceiling covers the whole line, price times
                                                        ' quantity, so 5 * 3 = 15 in the example above.
                                                        dMaxDiscountForSelectedItem = ProductPrice * dtsAllTable.Tables(0).Rows(i)("Quantity")
                                                        dtsAllTable.Tables(0).Rows(i).Item("IsReplP1P2") = IsReplacePrice
                                                        dtsAllTable.Tables(0).Rows(i).Item("Barcode") = Frm_x.sNewBarcode

                                                        dtsAllTable.Tables(0).Rows(i).Item("P_ID") = dtItemInfo.Rows(0)("P_ID")
                                                        dtsAllTable.Tables(0).Rows(i).Item("G_ID") = dtItemInfo.Rows(0)("P_SubCat_No")
                                                        dtsAllTable.Tables(0).Rows(i).Item("Unit_No") = dtItemInfo.Rows(0)("P_Unit_No")

                                                        dtsAllTable.Tables(0).Rows(i).Item("Tax") = TaxPerc
                                                        dtsAllTable.Tables(0).Rows(i).Item("Services") = ServicePerc
                                                        dtsAllTable.Tables(0).Rows(i).Item("Discount") = DiscounPerc
                                                        ' These four fields come from dtInformation, a table
                                                        ' held outside this method, and not from dtItemInfo.
                                                        dtsAllTable.Tables(0).Rows(i).Item("ItemSalePrice") = dtInformation(0)("P_Price1")
                                                        ' The tax rate is stored as a percentage, so P_Tax
                                                        ' 0.15 is written as 15.
                                                        dtsAllTable.Tables(0).Rows(i).Item("ItemTaxPer") = dtInformation(0)("P_Tax") * 100
                                                        dtsAllTable.Tables(0).Rows(i).Item("ExpairyDate") = dtInformation(0)("ExpairyDate")

                                                        dtsAllTable.Tables(0).Rows(i).Item("Bouns") = dtInformation(0)("Bouns")
                                                        If dtItemInfo.Rows(0)("P_Cost").Equals(DBNull.Value) Then
                                                            dtsAllTable.Tables(0).Rows(i).Item("P_Cost") = 0
                                                        Else
                                                            dtsAllTable.Tables(0).Rows(i).Item("P_Cost") = dtItemInfo.Rows(0)("P_Cost")
                                                        End If

                                                        SelectedRowIndex = i
                                                        Exit For
                                                    End If
                                                Next
                                            End Try

                                            ' Called after either an insert or a merge of a
                                            ' flavour line.
                                            MoneyRequiredRet()
                                        Else

                                            ' When the new barcode returns no item details, a
                                            ' message from ChangeMessages is shown and nothing is
                                            ' added.
                                            Using frm_1 As New frm_Msg(ChangeMessages("DataBaseIsNOTavailablePleaseMakesuretheNetworkisconnected"), False, 0)
                                                frm_1.ShowDialog()
                                            End Using

                                        End If


                                    End If
                                End If

                                Frm_x.Dispose()

                            End Using


                        Else

                            ' The item is looked up by the form's nButtonGroupID and
                            ' nSenderButtonItemID, not by the Barcode argument.
                            Dim dtItem As DataTable = oPur.dtGetItemsInformation(nButtonGroupID, nSenderButtonItemID, StoreNo, CInt(CB_CostWithOutTax.Checked), CompanyIncludeTax)
                            Dim newR As DataRow = dtsAllTable.Tables(0).NewRow
                            ProductPrice = dtItem(0)("lastcost") ' نحتاج الى معرفة سعر BUY

                            ' A zero last cost means the price must come from an existing line or
                            ' from the user.
                            If ProductPrice = 0 Then
                                Dim bIsItemAlreadyFound As Boolean = False
                                Dim iRowIndex As Integer = 0
                                For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                    ' Matching uses the description of the interface language,
                                    ' P_ADesc or P_EDesc, the same one the lines are named
                                    ' from.
                                    If dtsAllTable.Tables(0).Rows(i)("ItemName") = If(InterfaceLanguage = InterfaceArabic, dtItem(0)("P_ADesc"), dtItem(0)("P_EDesc")) AndAlso dtsAllTable.Tables(0).Rows(i)("Barcode") = dtItem(0)("P_Barcode") Then
                                        ' An existing matching line supplies its SalePrice, and
                                        ' that line is selected.
                                        ProductPrice = dtsAllTable.Tables(0).Rows(i)("SalePrice")
                                        bIsItemAlreadyFound = True
                                        iRowIndex = i
                                        GV_InformationOFOrders.Rows(i).Selected = True
                                        Exit For

                                    End If

                                Next
                                ' With no existing line the user enters a price. It is used as
                                ' entered, with no tax division, unlike the flavour path.
                                If bIsItemAlreadyFound = False Then

                                    Using frm_Price = New frm_EnterPrice
                                        frm_Price.ShowDialog()
                                        Dim resPrice As String = frm_Price.returnVlue.ToString()

                                        If CDbl(resPrice) > 0 Then
                                            ProductPrice = resPrice
                                        Else

                                            ' A zero or negative entry abandons the add, in the
                                            ' same way as in the flavour path.
                                            MoneyRequiredRet()
                                            cmbTypePrice.Visible = False
                                            Panel7.Visible = False
                                            btn_HideItems.Visible = False
                                            Exit Sub
                                        End If

                                        frm_Price.Dispose()
                                    End Using
                                Else

                                    ' An existing line is updated in place, and the method returns
                                    ' before the new-line steps below.
                                    With dtsAllTable.Tables(0).Rows(iRowIndex)
                                        .Item("Quantity") += 1
                                        DiscounPerc = dtItem(0)("P_Discount")
                                        ServicePerc = dtItem(0)("P_Services")
                                        TaxPerc = dtItem(0)("P_Tax")
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("SalePrice") = ProductPrice
                                        modGame.sItemName = dtsAllTable.Tables(0).Rows(iRowIndex)("ItemName")

                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("Tax") = TaxPerc
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("Discount") = DiscounPerc
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("Services") = ServicePerc
                                        ' Per-line values scale with quantity. For example,
                                        ' quantity 4 with DiscounValue 2 gives DiscountV 8.
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(iRowIndex).Item("Quantity")
                                        modGame.sItemName = dtsAllTable.Tables(0).Rows(iRowIndex)("ItemName")
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("Unit_No") = dtItem(0)("P_Unit_No")


                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("SalePrice") = ProductPrice
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("TaxV") = TaxValue * dtsAllTable.Tables(0).Rows(iRowIndex).Item("Quantity")
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(iRowIndex).Item("Quantity")
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("Barcode") = dtItem(0)("P_Barcode")
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("TotalPrice") = ProductPrice * dtsAllTable.Tables(0).Rows(iRowIndex).Item("Quantity")
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("UnitPriceWithTDS") = ProductPrice
                                        ' The ceiling is SalePrice times the new quantity.
                                        dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(iRowIndex).Item("SalePrice") * dtsAllTable.Tables(0).Rows(iRowIndex).Item("Quantity")
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("P_ID") = nSenderButtonItemID
                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("G_ID") = nButtonGroupID

                                        dtsAllTable.Tables(0).Rows(iRowIndex).Item("Price_Type") = typePrice
                                        If dtItem(0)("P_Cost").Equals(DBNull.Value) Then
                                            dtsAllTable.Tables(0).Rows(iRowIndex).Item("P_Cost") = 0
                                        Else
                                            dtsAllTable.Tables(0).Rows(iRowIndex).Item("P_Cost") = dtItem(0)("P_Cost")
                                        End If

                                        SelectedRowIndex = iRowIndex
                                        GV_InformationOFOrders.Rows(iRowIndex).Selected = True
                                        ' The totals are refreshed and the price-type controls
                                        ' hidden before the early return.
                                        MoneyRequiredRet()
                                        cmbTypePrice.Visible = False
                                        Panel7.Visible = False
                                        btn_HideItems.Visible = False
                                        Exit Sub

                                    End With

                                End If

                            End If

                            ' For a new line, the percentages come from the item record.
                            DiscounPerc = dtItem(0)("P_Discount")
                            ServicePerc = dtItem(0)("P_Services")
                            TaxPerc = dtItem(0)("P_Tax")

                            If InterfaceLanguage = InterfaceArabic Then
                                newR("ItemName") = dtItem(0)("P_ADesc")
                            Else
                                newR("ItemName") = dtItem(0)("P_EDesc")
                            End If

                            newR("Tax") = TaxPerc
                            newR("Discount") = DiscounPerc
                            newR("Services") = ServicePerc
                            newR("DiscountV") = DiscounValue
                            modGame.sItemName = newR("ItemName")
                            newR("Unit_No") = dtItem(0)("P_Unit_No")

                            ' A name starting with "Co_" sets bEnableChangeDiscount to False. Any
                            ' other name sets it to True.
                            If newR("ItemName").ToString.StartsWith("Co_") Then
                                bEnableChangeDiscount = False
                            Else
                                bEnableChangeDiscount = True
                            End If
                            newR("SalePrice") = ProductPrice
                            newR("TaxV") = TaxValue
                            newR("ServicesV") = ServiceValue
                            newR("Barcode") = dtItem(0)("P_Barcode")
                            newR("TotalPrice") = ProductPrice
                            newR("UnitPriceWithTDS") = ProductPrice
                            newR("Quantity") = 1
                            ' For a single new line, the ceiling equals SalePrice.
                            dMaxDiscountForSelectedItem = newR("SalePrice")
                            newR("P_ID") = nSenderButtonItemID
                            newR("G_ID") = nButtonGroupID

                            newR("Price_Type") = typePrice
                            If dtItem(0)("P_Cost").Equals(DBNull.Value) Then
                                newR("P_Cost") = 0
                            Else
                                newR("P_Cost") = dtItem(0)("P_Cost")
                            End If

                            ' ItemTaxPer is P_Tax times 100, so 0.05 becomes 5.
                            newR("ItemSalePrice") = dtItem(0)("P_Price1")
                            newR("ItemTaxPer") = dtItem(0)("P_Tax") * 100
                            newR("ExpairyDate") = dtItem(0)("ExpairyDate")
                            newR("Bouns") = dtItem(0)("Bouns")

                            ' The new IndexRow is one more than the largest IndexRow in the
                            ' table, or 1 for an empty grid.
                            If GV_InformationOFOrders.Rows.Count > 0 Then
                                newR("IndexRow") = dtsAllTable.Tables(0).Compute("MAX(IndexRow)", "") + 1
                            Else
                                newR("IndexRow") = 1
                            End If

                            Dim bIsOperationCompleted As Boolean = False
                            Dim iSelectedRowIndex As Integer = 0
                            SelectedRowIndex = 0
                            Try


                                ' The line is tried at the top of the table. If the table rejects
                                ' the row, the Catch looks for a matching line to update instead.
                                dtsAllTable.Tables(0).Rows.InsertAt(newR, 0)
                            Catch ex As Exception
                                For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                    ' A match needs the same name, the same barcode and the same
                                    ' typePrice. The name is the one stored in modGame.sItemName
                                    ' from newR.
                                    If dtsAllTable.Tables(0).Rows(i)("ItemName") = modGame.sItemName AndAlso dtsAllTable.Tables(0).Rows(i)("Barcode") = dtItem(0)("P_Barcode") AndAlso dtsAllTable.Tables(0).Rows(i)("Price_Type") = typePrice Then

                                        ' A nonzero P_Price1 adds one to the quantity. A zero
                                        ' P_Price1 resets the line to quantity 1 with the current
                                        ' price, percentages and values.
                                        If Not dtItem(0)("P_Price1") = 0 Then
                                            DiscounPerc = dtsAllTable.Tables(0).Rows(i).Item("Discount")
                                            ServicePerc = dtsAllTable.Tables(0).Rows(i).Item("Services")
                                            TaxPerc = dtsAllTable.Tables(0).Rows(i).Item("Tax")
                                            dtsAllTable.Tables(0).Rows(i).Item("Quantity") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") + 1
                                            ' For example, quantity 2 rising to 3 at ProductPrice
                                            ' 4 gives TotalPrice 12, and the line copies that
                                            ' value from newR.
                                            newR("TotalPrice") = dtsAllTable.Tables(0).Rows(i).Item("Quantity") * ProductPrice
                                            newR("UnitPriceWithTDS") = ProductPrice
                                            dMaxDiscountForSelectedItem = newR("SalePrice") * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = newR("TotalPrice")
                                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = newR("UnitPriceWithTDS")

                                            dtsAllTable.Tables(0).Rows(i).Item("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            dtsAllTable.Tables(0).Rows(i).Item("TaxV") = TaxValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(i).Item("Quantity")
                                            iSelectedRowIndex = dtsAllTable.Tables(0).Rows(i)("IndexRow")
                                            SelectedRowIndex = i
                                            bIsOperationCompleted = True
                                            Exit For
                                        Else
                                            dtsAllTable.Tables(0).Rows(i).Item("Tax") = TaxPerc
                                            dtsAllTable.Tables(0).Rows(i).Item("Discount") = DiscounPerc
                                            dtsAllTable.Tables(0).Rows(i).Item("Services") = ServicePerc
                                            dtsAllTable.Tables(0).Rows(i).Item("DiscountV") = DiscounValue
                                            modGame.sItemName = dtsAllTable.Tables(0).Rows(i)("ItemName")
                                            dtsAllTable.Tables(0).Rows(i).Item("Unit_No") = dtItem(0)("P_Unit_No")
                                            dtsAllTable.Tables(0).Rows(i).Item("SalePrice") = ProductPrice
                                            dtsAllTable.Tables(0).Rows(i).Item("TaxV") = TaxValue
                                            dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = ServiceValue
                                            dtsAllTable.Tables(0).Rows(i).Item("Barcode") = dtItem(0)("P_Barcode")
                                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = ProductPrice
                                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = ProductPrice
                                            ' On this branch the line is reset to a single unit,
                                            ' not increased.
                                            dtsAllTable.Tables(0).Rows(i).Item("Quantity") = 1
                                            dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(i)("SalePrice")
                                            dtsAllTable.Tables(0).Rows(i).Item("P_ID") = nSenderButtonItemID
                                            dtsAllTable.Tables(0).Rows(i).Item("G_ID") = nButtonGroupID

                                            dtsAllTable.Tables(0).Rows(i).Item("Price_Type") = typePrice

                                            If dtItem(0)("P_Cost").Equals(DBNull.Value) Then
                                                dtsAllTable.Tables(0).Rows(i).Item("P_Cost") = 0
                                            Else
                                                dtsAllTable.Tables(0).Rows(i).Item("P_Cost") = dtItem(0)("P_Cost")
                                            End If
                                            SelectedRowIndex = i
                                            GV_InformationOFOrders.Rows(i).Selected = True
                                            Exit For
                                        End If
                                    End If
                                Next
                            Finally

                            End Try

                            ' nRowCount holds the last row index, so 5 lines give 4.
                            nRowCount = dtsAllTable.Tables(0).Rows.Count - 1

                            ButtonItemID = nSenderButtonItemID
                            ' SelectedRowIndex is 0 after an insert, or the matched index after a
                            ' merge.
                            GV_InformationOFOrders.Rows(SelectedRowIndex).Selected = True
                            modGame.sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ItemName").ToString

                            lblChange.Visible = False
                            lblChangeValue.Visible = False
                            MoneyRequiredRet()

                            ' ComboNameForFlaver is cleared, so the "*C" test on a later call
                            ' takes the tax-based branch unless it is set again.
                            ComboNameForFlaver = ""

                            dtItem.Dispose()

                        End If

                    End If
                End If

                ' Called whenever the layer check passed, even if no line was added.
                MoneyRequiredRet()

            End If


            Try
                ' This has its own Try, so an index outside the grid, such as 0 on an empty grid,
                ' is ignored.
                GV_InformationOFOrders.Rows(SelectedRowIndex).Selected = True
            Catch ex As Exception

            End Try


            ' The summary table is disposed only when the method reaches this point without
            ' returning early.
            Dt_Check_Item_Is_Avaiable.Dispose()
        Catch ex As Exception

        End Try

    End Sub


End Class
