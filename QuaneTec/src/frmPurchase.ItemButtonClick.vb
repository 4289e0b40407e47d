' Handles a click on one of the dynamically built item buttons on the purchase form and turns it
' into an order line. The clicked button is highlighted and its item ID is read from its name.
' Items that have flavors or sizes go to the flavor picker; all others are priced from the item
' record and then either added as a new top row of the first table of dtsAllTable or merged into a
' matching row. The grid nformationOFOrdersGV is indexed with the same positions as that table, so
' its row order must match the table's. MoneyRequired is called after each change to the lines.
Imports POSBuissnes
Imports System.Data.SqlClient


Partial Public Class frmPurchase
    Inherits Form

#Region "Dynamic Buttons"

    ''' <summary>
    ''' The button name must hold "btn": the item ID is everything after its first three characters,
    ''' and its paired price label has the same name with "btn" replaced by "lbl".
    ''' </summary>
    Private Sub DynamicButtonItems_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Cleared on every click so that only the price-type-3 replacement path below can set it;
        ' its value is stored in each touched row's IsReplP1P2.
        IsReplacePrice = False
        Dim btn As New Button
        btn = sender
        ' For example, a button named "btn42" gives the item ID "42".
        nSenderButtonItemID = btn.Name.Substring(3)
        Dim Price1 As Double
        Price1 = 0
        ' Only the clicked button in the panel gets the flat style; every other button is reset to
        ' standard, so exactly one item looks selected.
        For Each ctrlLable As Control In itemOfGroupPNL.Controls
            If TypeOf ctrlLable Is Button Then 'if the Control is Button type then

                If btn.Name = ctrlLable.Name Then
                    CType(ctrlLable, Button).FlatStyle = FlatStyle.Flat
                Else
                    CType(ctrlLable, Button).FlatStyle = FlatStyle.Standard
                End If
            ElseIf TypeOf ctrlLable Is Label Then
                If btn.Name.Replace("btn", "lbl") = ctrlLable.Name Then

                    Price1 = Val(ctrlLable.Text)
                End If
            End If
        Next
        btn.Font = New Font("Aharoni", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        ' The text of entry 66 of arrSetting is converted implicitly to the Integer ARGB value
        ' that FromArgb expects.
        btn.ForeColor = Color.FromArgb(arrSetting(66).ToString())
        Dim dtItemsFlavors As New DataTable
        dtItemsFlavors = Rest.Get_CountOfFlavorsItem(nSenderButtonItemID, False, CompID, LocalBranchNo)
        Dim FlagForFlavorItem As Boolean = False
        ' Rows(0) is read without a count check, so the query must return a row. The flavor picker
        ' is used only when Count_Item is above 1 and either CountOfAnotherItem is positive or
        ' SumOfTotalItemCost is non-null and positive; a null sum counts as not positive.
        If dtItemsFlavors.Rows(0)("Count_Item") > 1 Then

            If dtItemsFlavors.Rows(0)("CountOfAnotherItem") > 0 Then
                FlagForFlavorItem = True
            Else
                If (Not dtItemsFlavors.Rows(0)("SumOfTotalItemCost").Equals(DBNull.Value)) Then
                    If dtItemsFlavors.Rows(0)("SumOfTotalItemCost") > 0 Then
                        FlagForFlavorItem = True
                    End If
                End If
            End If
        End If
        If FlagForFlavorItem = True Then
            sItemName = btn.Text

            ' This path only records the button text in sItemName and hands over; it adds no row
            ' here.
            GetTheFlavorsItemSize(nSenderButtonItemID)
            'for Sizes, Colors, Flaver of Item

        Else
            Dim dt As DataTable = oPur.dtGetItemsInformation(nButtonGroupID, nSenderButtonItemID, StoreNo, SalePriceType, CompanyIncludeTax)
            Dim row As DataRow = dtsAllTable.Tables(0).NewRow()
            ' Price types 1 and 2 are computed the same way. Tax index 0 uses P_Cost as is; any
            ' other index adds the tax fraction, e.g. P_Cost 10 and P_Tax 0.15 give 11.5. For a
            ' typePrice other than 1, 2 or 3, ProductPrice keeps the value it held before this
            ' click.
            If typePrice = 1 Then
                If cmbInvoiceTax.SelectedIndex = 0 Then

                    ProductPrice = dt(0).Item("P_Cost")
                Else

                    ProductPrice = dt(0).Item("P_Cost") * (1 + dt(0).Item("P_Tax"))

                End If
            ElseIf typePrice = 2 Then
                If cmbInvoiceTax.SelectedIndex = 0 Then

                    ProductPrice = dt(0).Item("P_Cost")
                Else

                    ProductPrice = dt(0).Item("P_Cost") * (1 + dt(0).Item("P_Tax"))

                End If
            ElseIf typePrice = 3 Then
                If ReplaceP1P2 Then
                    Dim dtP As New DataTable
                    Try
                        ' With ReplaceP1P2 set, price type 3 takes INumber3 from the row that
                        ' GetEncryptProducts returns for the item's P_ID instead of P_Cost.
                        dtP = Product.GetEncryptProducts(dt.Rows(0).Item("P_ID").ToString)


                    Catch ex As Exception
                        ' If the lookup throws, dtP stays an empty table, so the price falls to 0
                        ' below and the zero-price handling takes over.
                        Dim msgForm As New frm_Msg(Err.Description, False, 0)
                        msgForm.ShowDialog()


                    End Try

                    If dtP.Rows.Count > 0 Then
                        If cmbInvoiceTax.SelectedIndex = 0 Then

                            ProductPrice = Val(dtP.Rows(0).Item("INumber3").ToString)
                        Else
                            ProductPrice = Val(dtP.Rows(0).Item("INumber3").ToString) * (1 + dt(0).Item("P_Tax"))
                        End If


                    Else
                        ProductPrice = 0

                    End If
                    ' Set even when no replacement row was found and the price became 0.
                    IsReplacePrice = True
                Else
                    If cmbInvoiceTax.SelectedIndex = 0 Then

                        ProductPrice = dt(0).Item("P_Cost")
                    Else

                        ProductPrice = dt(0).Item("P_Cost") * (1 + dt(0).Item("P_Tax"))
                    End If


                End If


            End If
            ' A zero price is never stored as is: the price of a matching existing line is reused,
            ' or else the user is asked to enter one.
            If ProductPrice = 0 Then


                Dim flge As Boolean = False
                Dim Selectedrowindexflge As Integer = 0

                For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                    ' A line matches only on the same name, barcode and price type, so one item
                    ' sold under two price types stays on two lines.
                    If dtsAllTable.Tables(0).Rows(i)("ItemName") = dt(0).Item("P_ADesc") AndAlso
                  dtsAllTable.Tables(0).Rows(i)("Barcode") = dt(0).Item("P_Barcode") AndAlso
                  dtsAllTable.Tables(0).Rows(i)("Price_Type") = typePrice Then
                        ProductPrice = dtsAllTable.Tables(0).Rows(i)("SalePrice")
                        flge = True
                        Selectedrowindexflge = i
                        ' Uses the table index i as a grid row index, which holds only while the
                        ' grid shows the table rows in the same order.
                        Me.nformationOFOrdersGV.Rows(i).Selected = True
                        Me.cmbTypePrice.Visible = False

                        Exit For
                    End If
                Next
                If flge = False Then


                    Using FormTypeMony As New frm_EnterPrice
                        FormTypeMony.ShowDialog()
                        Dim EnteredPrice As String = FormTypeMony.returnVlue.ToString
                        ' Any entry that is not above zero cancels the click: totals are refreshed
                        ' and no line is added or changed.
                        If EnteredPrice > 0 Then

                            If cmbInvoiceTax.SelectedIndex = 0 Then
                                If chkCostWithOutTax.Checked Then
                                    ' With tax index 0 and the cost-without-tax box checked, the
                                    ' entered price is taken as tax-inclusive and the tax is
                                    ' divided out, e.g. 115 with P_Tax 0.15 gives 100.
                                    ProductPrice = EnteredPrice / (1 + dt(0).Item("P_Tax"))
                                Else
                                    ProductPrice = EnteredPrice
                                End If
                            Else
                                ProductPrice = EnteredPrice
                            End If


                        Else
                            Call MoneyRequired()
                            Me.tbBarCode.Focus()
                            Me.cmbTypePrice.Visible = False

                            Exit Sub


                        End If
                        FormTypeMony.Dispose()
                    End Using
                Else


                    Dim r As DataRow = dtsAllTable.Tables(0).Rows(Selectedrowindexflge)

                    ' Merging into the existing line raises its quantity by one. The per-unit
                    ' DiscounValue, TaxValue and ServiceValue are read here but not set by this
                    ' method, and are multiplied by the new quantity.
                    r("Quantity") = r("Quantity") + 1

                    DiscounPerc = dt(0).Item("P_Discount")
                    ServicePerc = dt(0).Item("P_Services")
                    TaxPerc = dt(0).Item("P_Tax")
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("IsReplP1P2") = IsReplacePrice
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("SalePrice") = ProductPrice

                    sItemName = dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("ItemName")
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Tax") = TaxPerc
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Discount") = DiscounPerc
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Services") = ServicePerc
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Quantity")
                    sItemName = dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("ItemName")
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Unit_No") = dt(0).Item("P_Unit_No")
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("SalePrice") = ProductPrice
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("TaxV") = TaxValue * dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Quantity")
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Quantity")
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Barcode") = dt(0).Item("P_Barcode")
                    ' The line total is the unit price times the quantity, e.g. 20 × 3 = 60; the
                    ' maximum discount allowed for the selected item is set to the same total.
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("TotalPrice") = ProductPrice * dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Quantity")
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("UnitPriceWithTDS") = ProductPrice
                    dMaxDiscountForSelectedItem = (dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("SalePrice") * dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Quantity"))

                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("P_ID") = nSenderButtonItemID
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("G_ID") = nButtonGroupID
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("Price_Type") = typePrice
                    ' A null cost from the item record is stored as 0 so the column never holds
                    ' DBNull.
                    If dt(0).Item("P_Cost").Equals(DBNull.Value) Then
                        dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("P_Cost") = 0
                    Else
                        dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("P_Cost") = dt(0).Item("P_Cost")
                    End If
                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("ItemSalePrice") = dt(0).Item("P_Price1")

                    dtsAllTable.Tables(0).Rows(Selectedrowindexflge)("ItemTaxPer") = dt(0).Item("P_Tax") * 100
                    SelectedRowIndex = Selectedrowindexflge
                    Me.nformationOFOrdersGV.Rows(Selectedrowindexflge).Selected = True
                    Call MoneyRequired()
                    Me.tbBarCode.Focus()
                    Me.cmbTypePrice.Visible = False

                    ' Returning here skips the new-row path and the disposal at the end of the
                    ' method; focus and the price-type combo are already handled just above.
                    Exit Sub

                End If

            End If
            ' From here a brand-new line is built with quantity 1, so its TotalPrice,
            ' UnitPriceWithTDS and maximum discount all equal the unit price.
            DiscounPerc = dt(0).Item("P_Discount")
            ServicePerc = dt(0).Item("P_Services")
            TaxPerc = dt(0).Item("P_Tax")
            row("IsReplP1P2") = IsReplacePrice
            row("ItemName") = dt(0).Item("P_ADesc")
            row("Tax") = TaxPerc
            row("Discount") = DiscounPerc
            row("Services") = ServicePerc
            row("DiscountV") = DiscounValue

            sItemName = row("ItemName")
            row("Unit_No") = dt(0).Item("P_Unit_No")
            ' Items whose name starts with "Co_" turn off discount changes for the selected line;
            ' every other item turns them back on.
            If row("ItemName").ToString().StartsWith("Co_") Then
                bEnableChangeDiscount = False
            Else
                bEnableChangeDiscount = True
            End If
            row("SalePrice") = ProductPrice
            row("TaxV") = TaxValue
            row("ServicesV") = ServiceValue
            row("Barcode") = dt(0).Item("P_Barcode")
            row("TotalPrice") = ProductPrice
            row("UnitPriceWithTDS") = ProductPrice
            row("Quantity") = 1
            dMaxDiscountForSelectedItem = row("SalePrice")

            row("P_ID") = nSenderButtonItemID
            row("G_ID") = nButtonGroupID
            row("Price_Type") = typePrice
            If dt(0).Item("P_Cost").Equals(DBNull.Value) Then
                row("P_Cost") = 0
            Else
                row("P_Cost") = dt(0).Item("P_Cost")
            End If
            row("ItemSalePrice") = dt(0).Item("P_Price1")

            row("ItemTaxPer") = dt(0).Item("P_Tax") * 100
            ' The empty grid starts numbering at 1. Otherwise the number follows the IndexRow of
            ' the newest table row, which sits at position 0.
            If nformationOFOrdersGV.Rows.Count > 0 Then
                row("IndexRow") = dtsAllTable.Tables(0).Rows(0).Item("IndexRow") + 1
            Else
                row("IndexRow") = 1
            End If
            ' Both flags stay at their defaults unless the insert fails and a matching row is
            ' merged in the Catch block.
            Dim itemexsial As Boolean = False
            Dim RowindexExsist As Integer = 0
            ' The new row is inserted at position 0, so it becomes the selected line unless the
            ' Catch block picks another row.
            SelectedRowIndex = 0
            Try

                ' Inserting at the top keeps the newest line first, which the IndexRow numbering
                ' above relies on. If the insert throws, the Catch block searches for a line with
                ' the same name, barcode and price type instead.
                dtsAllTable.Tables(0).Rows.InsertAt(row, 0)

            Catch ex As Exception
                For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                    If dtsAllTable.Tables(0).Rows(i)("ItemName") = sItemName AndAlso
       dtsAllTable.Tables(0).Rows(i)("Barcode") = dt(0).Item("P_Barcode") AndAlso
       dtsAllTable.Tables(0).Rows(i)("Price_Type") = typePrice Then
                        ' When the item has a non-zero P_Price1, the matching line's quantity goes
                        ' up by one and its totals are scaled. When P_Price1 is zero, the line is
                        ' overwritten with this item's values and reset to quantity 1. If no line
                        ' matches, nothing is changed and row 0 stays selected.
                        If dt(0).Item("P_Price1") <> 0 Then
                            DiscounPerc = dtsAllTable.Tables(0).Rows(i)("Discount")
                            ServicePerc = dtsAllTable.Tables(0).Rows(i)("Services")
                            TaxPerc = dtsAllTable.Tables(0).Rows(i)("Tax")
                            dtsAllTable.Tables(0).Rows(i)("IsReplP1P2") = IsReplacePrice
                            dtsAllTable.Tables(0).Rows(i)("Quantity") = dtsAllTable.Tables(0).Rows(i)("Quantity") + 1
                            ' The unattached new row is used only as scratch space to compute the
                            ' totals that are copied into the matching line.
                            row("TotalPrice") = dtsAllTable.Tables(0).Rows(i)("Quantity") * ProductPrice
                            row("UnitPriceWithTDS") = ProductPrice
                            dMaxDiscountForSelectedItem = row("SalePrice") * dtsAllTable.Tables(0).Rows(i)("Quantity")
                            dtsAllTable.Tables(0).Rows(i)("TotalPrice") = row("TotalPrice")
                            dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = row("UnitPriceWithTDS")
                            dtsAllTable.Tables(0).Rows(i)("DiscountV") = DiscounValue * dtsAllTable.Tables(0).Rows(i)("Quantity")
                            dtsAllTable.Tables(0).Rows(i)("TaxV") = TaxValue * dtsAllTable.Tables(0).Rows(i)("Quantity")
                            dtsAllTable.Tables(0).Rows(i)("ServicesV") = ServiceValue * dtsAllTable.Tables(0).Rows(i)("Quantity")
                            RowindexExsist = dtsAllTable.Tables(0).Rows(i)("IndexRow")
                            SelectedRowIndex = i
                            itemexsial = True
                            Exit For
                        Else
                            dtsAllTable.Tables(0).Rows(i)("Tax") = TaxPerc
                            dtsAllTable.Tables(0).Rows(i)("Discount") = DiscounPerc
                            dtsAllTable.Tables(0).Rows(i)("Services") = ServicePerc
                            dtsAllTable.Tables(0).Rows(i)("DiscountV") = DiscounValue

                            sItemName = dtsAllTable.Tables(0).Rows(i)("ItemName")
                            dtsAllTable.Tables(0).Rows(i)("Unit_No") = dt(0).Item("P_Unit_No")
                            dtsAllTable.Tables(0).Rows(i)("SalePrice") = ProductPrice
                            dtsAllTable.Tables(0).Rows(i)("TaxV") = TaxValue
                            dtsAllTable.Tables(0).Rows(i)("ServicesV") = ServiceValue
                            dtsAllTable.Tables(0).Rows(i)("Barcode") = dt(0).Item("P_Barcode")
                            dtsAllTable.Tables(0).Rows(i)("TotalPrice") = ProductPrice
                            dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = ProductPrice
                            dtsAllTable.Tables(0).Rows(i)("Quantity") = 1

                            dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(i)("SalePrice")

                            dtsAllTable.Tables(0).Rows(i)("P_ID") = nSenderButtonItemID
                            dtsAllTable.Tables(0).Rows(i)("G_ID") = nButtonGroupID
                            dtsAllTable.Tables(0).Rows(i)("Price_Type") = typePrice
                            If dt(0).Item("P_Cost").Equals(DBNull.Value) Then
                                dtsAllTable.Tables(0).Rows(i)("P_Cost") = 0
                            Else
                                dtsAllTable.Tables(0).Rows(i)("P_Cost") = dt(0).Item("P_Cost")
                            End If
                            dtsAllTable.Tables(0).Rows(i)("ItemSalePrice") = dt(0).Item("P_Price1")

                            dtsAllTable.Tables(0).Rows(i)("ItemTaxPer") = dt(0).Item("P_Tax") * 100
                            SelectedRowIndex = i
                            Me.nformationOFOrdersGV.Rows(i).Selected = True
                            Exit For

                        End If

                    End If

                Next
            Finally
            End Try
            ' Holds the index of the last row, one less than the row count; an empty table gives
            ' -1.
            nRowCount = dtsAllTable.Tables(0).Rows.Count - 1

            ButtonItemID = nSenderButtonItemID
            ' SelectedRowIndex must be a valid grid row: 0 for the inserted line or the index of
            ' the merged one.
            Me.nformationOFOrdersGV.Rows(SelectedRowIndex).Selected = True
            sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ItemName").ToString
            Me.lblChange.Visible = False
            Me.lblChangeValue.Visible = False
            Call MoneyRequired()
            ' Cleared only after a plain item is added; the flavor path leaves it as it was.
            ComboNameForFlaver = ""
            dt.Dispose()

        End If


        ' Reached after both the flavor path and the plain-item path, but not after the early
        ' returns in the zero-price handling.
        dtItemsFlavors.Dispose()
        dtsAllTable.Tables(0).Dispose()

        Me.tbBarCode.Focus()
        Me.cmbTypePrice.Visible = False
    End Sub
#End Region

End Class
