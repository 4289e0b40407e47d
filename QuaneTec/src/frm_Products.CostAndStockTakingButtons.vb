' Handles the product form's buttons for weighed-scale items, cost lists, stock counting, item
' movement balances, quantity rebuilding, supplier cost comparison and per-store quantities.
' Handlers call the POSBuissnes Product and Scales layers, many passing CompID and the selected
' branch. Results go into form-level tables (dtScaleItem, dtCostProduct, dtInventoryProductEmpty)
' that are bound to grids, so later handlers read and edit what an earlier button loaded. The
' filter button fills the scale list that the refresh button later writes back before it calls the
' export handler. Stock counts build up in dtInventoryProductEmpty across repeated add clicks.
Imports System.Data.SqlClient
Imports AxWMPLib
Imports POSBuissnes

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

#Region "Scales"


    ''' <summary>
    ''' Writes every row of the scale list back as a product price. When the company excludes tax,
    ''' or includes it with SalePriceType 1, the shown sale price is divided by 1 + TaxValue/100, so
    ''' the net price is stored: 11.50 with TaxValue 15 saves 10. Otherwise the shown price is saved
    ''' as is. An exception on any row stops the loop, shows a failure message and skips the export,
    ''' so rows before it stay updated. An empty grid does nothing.
    ''' </summary>
    Private Sub btn_RefreshList_Click(sender As Object, e As EventArgs) Handles btn_RefreshList.Click
        Dim ScalesSettings As DataTable
        ' With no scale type selected the value 21 is used, the same fallback the filter button
        ' applies.
        ScalesSettings = POSBuissnes.Scales.SelectScaleSettings_ByID(IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue))

        If gvScaleItem.Rows.Count > 0 Then
            Try
                For I = 0 To gvScaleItem.Rows.Count() - 1
                    If CompanyIncludeTax = False Then

                        POSBuissnes.Product.UpdatePrice(gvScaleItem.Rows(I).Cells("Col_Barcode").Value, Val(gvScaleItem.Rows(I).Cells("Col_SaleProduct").Value) / Val(Val(gvScaleItem.Rows(I).Cells("TaxValue").Value) / 100 + 1),
                                               gvScaleItem.Rows(I).Cells("Col_EDesc").Value,
                                           gvScaleItem.Rows(I).Cells("Col_ADsec").Value, CompID, cmbBranches.SelectedValue)
                    Else
                        If SalePriceType = 1 Then
                            ' A DBNull sale price is first written into the cell as "0.00", so the
                            ' price saved for that row is zero.
                            If IsDBNull(gvScaleItem.Rows(I).Cells("Col_SaleProduct").Value) Then gvScaleItem.Rows(I).Cells("Col_SaleProduct").Value = "0.00"
                            Product.UpdatePrice(gvScaleItem.Rows(I).Cells("Col_Barcode").Value, (Val(gvScaleItem.Rows(I).Cells("Col_SaleProduct").Value)) / Val(Val(gvScaleItem.Rows(I).Cells("TaxValue").Value) / 100 + 1),
                                               gvScaleItem.Rows(I).Cells("Col_EDesc").Value,
                                           gvScaleItem.Rows(I).Cells("Col_ADsec").Value, CompID, cmbBranches.SelectedValue)
                        Else
                            POSBuissnes.Product.UpdatePrice(gvScaleItem.Rows(I).Cells("Col_Barcode").Value, (Val(gvScaleItem.Rows(I).Cells("Col_SaleProduct").Value)),
                                               gvScaleItem.Rows(I).Cells("Col_EDesc").Value,
                                           gvScaleItem.Rows(I).Cells("Col_ADsec").Value, CompID, cmbBranches.SelectedValue)
                        End If
                    End If
                Next
            Catch ex As Exception
                Dim frmMsg As New frm_Msg(ChangeMessages("Updatednotsuccessfullyforallitems"), False, 0)
                frmMsg.ShowDialog()
                Exit Sub
            End Try
            Dim frmMsgDone As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frmMsgDone.ShowDialog()
            ' The export handler runs only after every row was updated, with the same sender and
            ' arguments.
            btnExportScaleItems_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Lists the weighed items of the chosen scale type and sub-category as the export reads them;
    ''' the refresh button saves the prices edited in the list.
    ''' </summary>
    Private Sub btn_Filter_Click(sender As Object, e As EventArgs) Handles btn_Filter.Click
        dtScaleItem = Product.dtGetScaleItem(CompanyIncludeTax, SalePriceType, IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue), ddl_SubCat.SelectedValue)
        ' Storing the sub-category that was loaded lets the sub-category change handler tell
        ' whether the list already matches the selection.
        ScaleItemSubCat = ddl_SubCat.SelectedValue
        gvScaleItem.DataSource = dtScaleItem
    End Sub

    ''' <summary>
    ''' The sub-category that the list of weighed items shows.
    ''' </summary>
    Private ScaleItemSubCat As Object

    ''' <summary>
    ''' A shown list of weighed items follows the chosen sub-category. Its index and its value
    ''' change together, so the list is read again only for a sub-category that it doesn't show.
    ''' </summary>
    Private Sub ddl_SubCat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddl_SubCat.SelectedIndexChanged, ddl_SubCat.SelectedValueChanged
        ' Equals compares the two values, not their references, so the same sub-category ID read
        ' twice still counts as equal. A list that was never filled is left alone.
        If gvScaleItem.DataSource IsNot Nothing AndAlso Not Equals(ddl_SubCat.SelectedValue, ScaleItemSubCat) Then btn_Filter_Click(sender, e)
    End Sub

#End Region
    ''' <summary>
    ''' Builds the product-with-supplier Crystal report for the selected main category and category,
    ''' shows it modally and disposes the viewer once it closes.
    ''' </summary>
    Private Sub Btn_SupplierCost_Click(sender As Object, e As EventArgs) Handles Btn_SupplierCost.Click
        Dim ifrm As New frmCrystal_ReportsViewer
        ifrm.r = POSBuissnes.PrintCrystalReport.SP_prodectWithSuppler(ComMainCategories2.SelectedValue, ComCategories2.SelectedValue)
        ifrm.ShowDialog()
        ifrm.Dispose()
    End Sub

    ''' <summary>
    ''' Lists product costs for the chosen filters. A category or main category whose checkbox is
    ''' cleared is passed as -1 instead of its selection, while supplier, store and the
    ''' show-zero-quantity option are always passed. TotalCost runs after binding, so totals follow
    ''' the new list.
    ''' </summary>
    Private Sub Btn_Show_Click(sender As Object, e As EventArgs) Handles Btn_Show.Click
        CB_Barcode.Checked = False
        CB_UpdateOld.Checked = False
        Dim ComCad As Integer
        If CB_ComCategories.Checked Then ComCad = ComCategories2.SelectedValue Else ComCad = -1
        Dim MainCad As Integer
        If CB_MainCategories2.Checked Then MainCad = ComMainCategories2.SelectedValue Else MainCad = -1
        dtCostProduct = Product.SelectProductCostInformations(CompanyIncludeTax, SalePriceType, CB_ShowZeroQty.Checked,
                                                              ComCad, MainCad, cmbSuppliers.SelectedValue, Cmb_FromStoreQty.SelectedValue, CompID, cmbBranches.SelectedValue)

        gvCostProduct.DataSource = dtCostProduct
        TotalCost()
    End Sub
    ''' <summary>
    ''' Only the first column of the cost grid becomes editable and columns 1 to 7 are locked;
    ''' columns after 7 keep their setting. Indexing throws if the grid has fewer than eight
    ''' columns.
    ''' </summary>
    Private Sub Btn_Show2_Click(sender As Object, e As EventArgs) Handles Btn_Show2.Click
        gvCostProduct.Columns(0).ReadOnly = False
        gvCostProduct.Columns(1).ReadOnly = True
        gvCostProduct.Columns(2).ReadOnly = True
        gvCostProduct.Columns(3).ReadOnly = True
        gvCostProduct.Columns(4).ReadOnly = True
        gvCostProduct.Columns(5).ReadOnly = True
        gvCostProduct.Columns(6).ReadOnly = True
        gvCostProduct.Columns(7).ReadOnly = True
    End Sub

    Private Sub Btn_EditPriceByCost_Click(sender As Object, e As EventArgs) Handles Btn_EditPriceByCost.Click
        Dim frmEditPrice As New Frm_EditPrice
        frmEditPrice.ShowDialog()
    End Sub
    ''' <summary>
    ''' Deletes without asking first; the message shown is the fixed text "complete", not a
    ''' ChangeMessages key.
    ''' </summary>
    Private Sub btn_DeleteZeroQuantity_Click(sender As Object, e As EventArgs) Handles btn_DeleteZeroQuantity.Click
        Product.DeleteZeroQty()
        Dim frmMesg As New frm_Msg("complete", False, 0)
        frmMesg.ShowDialog()
    End Sub
    Private Sub btn_DeleteZeroCost_Click(sender As Object, e As EventArgs) Handles btn_DeleteZeroCost.Click
        ' Unlike the zero-quantity delete, this one is given CompID and the selected branch.
        Product.DeleteZeroCost(CompID, cmbBranches.SelectedValue)
        Dim frmMesg As New frm_Msg("complete", False, 0)
        frmMesg.ShowDialog()
    End Sub
    Private Sub Btn_Calc_Click(sender As Object, e As EventArgs) Handles Btn_Calc.Click
        CalculateSumQtySum()
    End Sub

    ''' <summary>
    ''' Adds a counted quantity for one barcode to the stock-taking grid. A barcode not yet in the
    ''' grid gets a new row; one already there has the count added to its actual quantity. The
    ''' difference is actual minus current quantity, and the cost difference is that times P_Cost:
    ''' current 10, counts 7 then 4 give actual 11, difference 1 and, at cost 2.5, a cost difference
    ''' of 2.5. A barcode with no stock row in the selected store changes nothing.
    ''' </summary>
    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        Try
            ' The summary labels are zeroed on every add, so totals shown earlier no longer stand
            ' for the grid.
            lblCurr.Text = 0
            lblNewQty.Text = 0
            lblDiffrentQty.Text = 0
            lbl_CostT.Text = 0
            lblCountItems.Text = 0
            If txtSearchBarcod.Text.Trim = "" Then
                Dim frmMesg As New frm_Msg(ChangeMessages("PleaseEnterProductBarcode"), False, 0)
                frmMesg.ShowDialog()
                txtSearchBarcod.Focus()
                Exit Sub
            End If
            If txtCurrentQuantity.Text.Trim = "" Then
                Dim frmMesg As New frm_Msg(ChangeMessages("PleaseEnterCol_ActualQuantity"), False, 0)
                frmMesg.ShowDialog()
                Exit Sub
            End If
            Dim defQty As Double
            Dim defCost As Double
            ' The count table is loaded only while it has no rows. Later additions reuse it, so
            ' counts for several products build up in one grid.
            If dtInventoryProductEmpty.Rows.Count = 0 Then dtInventoryProductEmpty = Product.dtGetProductJard(Val(txtSearchBarcod.Text), CompID, cmbBranches.SelectedValue)
            dtInventoryProduct = Product.SelectMaterialinventoriesByBarcodID(txtSearchBarcod.Text, cmbAllStores.SelectedValue, CompanyIncludeTax, SalePriceType, CompID, cmbBranches.SelectedValue)
            If dtInventoryProduct.Rows.Count > 0 Then
                Dim drEmpty() As DataRow
                ' Select finds whether this barcode already has a row in the count grid.
                drEmpty = dtInventoryProductEmpty.Select("P_Barcode = '" & dtInventoryProduct.Rows(0).Item("P_Barcode") & "'")
                If drEmpty.Length = 0 Then
                    ' The new row takes the stock row's first four columns by position, so both
                    ' tables must list those columns in the same order.
                    dtInventoryProductEmpty.Rows.Add(dtInventoryProduct.Rows(0).Item(0), dtInventoryProduct.Rows(0).Item(1), dtInventoryProduct.Rows(0).Item(2), dtInventoryProduct.Rows(0).Item(3))
                    dtInventoryProductEmpty.Rows(dtInventoryProductEmpty.Rows.Count - 1)("ActualQuantity") = Val(txtCurrentQuantity.Text)
                    defQty = (Val(txtCurrentQuantity.Text) - Val(dtInventoryProductEmpty.Rows(dtInventoryProductEmpty.Rows.Count - 1)("P_Current_Qnty")))
                    dtInventoryProductEmpty.Rows(dtInventoryProductEmpty.Rows.Count - 1)("differenceQuantity") = defQty
                    defCost = defQty * dtInventoryProductEmpty.Rows(dtInventoryProductEmpty.Rows.Count - 1)("P_Cost")
                    dtInventoryProductEmpty.Rows(dtInventoryProductEmpty.Rows.Count - 1)("DifferenceCost") = defCost
                    gvInventoryProduct.DataSource = dtInventoryProductEmpty
                    txtCurrentQuantity.Clear()
                    txtSearchBarcod.Clear()
                    txtSearchBarcod.Focus()
                Else
                    For I = 0 To dtInventoryProductEmpty.Rows.Count - 1
                        If dtInventoryProductEmpty.Rows(I).Item("P_Barcode") = dtInventoryProduct.Rows(0).Item("P_Barcode") Then

                            ' A repeated count adds to the earlier one rather than replacing it.
                            dtInventoryProductEmpty.Rows(I).Item("ActualQuantity") = Val(dtInventoryProductEmpty.Rows(I).Item("ActualQuantity")) + Val(txtCurrentQuantity.Text)

                            defQty = (Val(dtInventoryProductEmpty.Rows(I).Item("ActualQuantity")) - Val(dtInventoryProductEmpty.Rows(I)("P_Current_Qnty")))
                            dtInventoryProductEmpty.Rows(I)("differenceQuantity") = defQty
                            defCost = defQty * dtInventoryProductEmpty.Rows(I)("P_Cost")
                            dtInventoryProductEmpty.Rows(I)("DifferenceCost") = defCost
                            gvInventoryProduct.DataSource = dtInventoryProductEmpty
                            txtCurrentQuantity.Clear()
                            txtSearchBarcod.Clear()
                            txtSearchBarcod.Focus()
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' Errors in this handler are written to Debug output and shown to the user.
            Debug.Print(ex.Message)
            Dim frmMsgErr As New frm_Msg(ex.Message, False, 0)
            frmMsgErr.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the item's movements in the date range with a running balance, each row's Balance
    ''' being the previous Balance plus its Qty. For store 1 the opening balance is SumQty from the
    ''' first result table and the first row starts from it: SumQty 20 with quantities 5 and -3
    ''' gives balances 25 and 22. For other stores the balances in the range start from zero, and
    ''' the opening balance shown is instead the running total of earlier movements, read from a
    ''' fixed early date up to the day before the start.
    ''' </summary>
    Private Sub btn_RunRpt_Click(sender As Object, e As EventArgs) Handles btn_RunRpt.Click
        Dim ds As New DataSet
        Dim dsold As New DataSet
        ' Any failure is reported to the user. The grid keeps its previous contents.
        Try
            txtBeginBalance.Text = "0"
            ds = POSBuissnes.Product.SelectProductTransaction(txtItemNo.Text, cmbStore.SelectedValue, dtpStartDate.Value.Date, dtpEndDate.Value.Date)
            If cmbStore.SelectedValue = 1 Then
                ' Store 1 expects the first result table to hold at least one row with SumQty.
                txtBeginBalance.Text = (ds.Tables(0).Rows(0).Item("SumQty"))
                If ds.Tables(1).Rows.Count > 0 Then
                    For I = 0 To ds.Tables(1).Rows.Count - 1
                        If I = 0 Then
                            ds.Tables(1).Rows(I).Item("Balance") = (Val(ds.Tables(0).Rows(0).Item("SumQty")) + Val(ds.Tables(1).Rows(I).Item("Qty")))
                        Else
                            ds.Tables(1).Rows(I).Item("Balance") = (Val(ds.Tables(1).Rows(I - 1).Item("Balance")) + Val(ds.Tables(1).Rows(I).Item("Qty")))
                        End If
                    Next
                End If
            Else
                If ds.Tables(1).Rows.Count > 0 Then
                    For I = 0 To ds.Tables(1).Rows.Count - 1
                        If I = 0 Then
                            ds.Tables(1).Rows(I).Item("Balance") = Val(ds.Tables(1).Rows(I).Item("Qty"))
                        Else
                            ds.Tables(1).Rows(I).Item("Balance") = (Val(ds.Tables(1).Rows(I - 1).Item("Balance")) + Val(ds.Tables(1).Rows(I).Item("Qty")))
                        End If
                    Next
                End If
                Dim dtold As New DateTime
                dtold = "01/01/2010"
                ' The earlier period ends the day before the start date, so no movement is counted
                ' in both periods.
                dsold = POSBuissnes.Product.SelectProductTransaction(txtItemNo.Text, cmbStore.SelectedValue, dtold.Date, dtpStartDate.Value.Date.AddDays(-1))
                If dsold.Tables(1).Rows.Count > 0 Then
                    For I = 0 To dsold.Tables(1).Rows.Count - 1
                        If I = 0 Then
                            dsold.Tables(1).Rows(I).Item("Balance") = Val(dsold.Tables(1).Rows(I).Item("Qty"))
                        Else
                            dsold.Tables(1).Rows(I).Item("Balance") = (Val(dsold.Tables(1).Rows(I - 1).Item("Balance")) + Val(dsold.Tables(1).Rows(I).Item("Qty")))
                        End If
                        ' Each pass overwrites the text box, so only the final running total of
                        ' the earlier period remains as the opening balance.
                        txtBeginBalance.Text = dsold.Tables(1).Rows(I).Item("Balance")
                    Next
                End If
            End If

            ' Only the second table of the range query is bound.
            gvItemTransactions.DataSource = ds.Tables(1)

        Catch ex As Exception
            Dim frmMsgErr As New frm_Msg(ex.Message, False, 0)
            frmMsgErr.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Sets each item's quantity again from its start quantity, what was bought of it and what was
    ''' sold: start 5, bought 3 and sold 2 give 6, whatever the quantity held.
    ''' </summary>
    Private Sub Btn_UpdateQtyByPur_Click(sender As Object, e As EventArgs) Handles Btn_UpdateQtyByPur.Click
        Try
            ' QtyNew lists the branch's products; for each one the start quantity, total in
            ' (QtyIn) and total out (QtyOut) come from three separate calls.
            For Each row As DataRow In Product.QtyNew(cmbBranches.SelectedValue).Tables(0).Rows
                Dim dtStart As DataTable = Product.GetStartQtyy(row("P_ID"), CompID, cmbBranches.SelectedValue)
                Dim qty As Double = Val(dtStart.Rows(0)("P_Start_Qty").ToString) + Val(Product.QtyNew2(row("P_ID")).Tables(0).Rows(0)("QtyIn").ToString) -
                                    Val(Product.QtyNewOut(row("P_ID")).Tables(0).Rows(0)("QtyOut").ToString)
                ' UpdateProductQty receives the change, not the new quantity: computed 6 with 8
                ' held sends -2. Products that already match are skipped.
                If qty <> Val(row("P_Current_Qnty").ToString) Then Product.UpdateProductQty(row("P_ID"), qty - Val(row("P_Current_Qnty").ToString), CompID, cmbBranches.SelectedValue)
            Next
        Catch ex As Exception
            ' A failure stops the loop, so products handled before it keep their new quantities.
            Call New frm_Msg(ChangeMessages("Updatednotsuccessfullyforallitems"), False, 0).ShowDialog()
            Exit Sub
        End Try
        Call New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0).ShowDialog()
    End Sub

    ''' <summary>
    ''' Compares suppliers' costs for the item over the date range and store. The price type passed
    ''' is 1 when the company excludes tax, otherwise SalePriceType.
    ''' </summary>
    Private Sub btn_RunCompare_Click(sender As Object, e As EventArgs) Handles btn_RunCompare.Click
        Dim ds As New DataSet
        Try
            ds = POSBuissnes.Product.GetSuppliersCompare(txtItemNo.Text, dtpFromDate.Value.Date, dtpToDate.Value.Date, cmbSuppliersStore.SelectedValue, IIf(CompanyIncludeTax = False, 1, SalePriceType))

            ' The three boxes are cleared first, so an empty result leaves them blank instead of
            ' showing the last comparison.
            txtSupplierComLastCost.Text = ""
            txtMinCost.Text = ""
            txtMaxCost.Text = ""
            If ds.Tables(0).Rows.Count > 0 Then
                ' Values are shown with three decimals: a lastcost of 4.5 shows 4.500.
                txtSupplierComLastCost.Text = Val(ds.Tables(0).Rows(0).Item("lastcost").ToString).ToString("0.000")
                txtMinCost.Text = Val(ds.Tables(0).Rows(0).Item("LowerCost").ToString).ToString("0.000")
                txtMaxCost.Text = Val(ds.Tables(0).Rows(0).Item("HeightCost").ToString).ToString("0.000")
            End If
            gvSuppliersCompare.DataSource = ds.Tables(0)
        Catch ex As Exception
            Dim frmMsgErr As New frm_Msg(ex.Message, False, 0)
            frmMsgErr.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Saves the typed quantity for the barcode in the selected store: an existing per-store row is
    ''' updated, otherwise one is inserted with txtCost as its cost.
    ''' </summary>
    Private Sub btn_SaveQty_Click(sender As Object, e As EventArgs) Handles btn_SaveQty.Click

        Dim dt As New DataTable
        dt = POSBuissnes.Product.getMultQTy(txtP_Barcode.Text, CmbStoreQty.SelectedValue, CompID, cmbBranches.SelectedValue)
        If dt.Rows.Count > 0 Then
            ' An empty quantity writes nothing, though the lookup above still runs and the box is
            ' cleared.
            If Not txtQtyStore.Text = "" AndAlso Not txtQtyStore.Text = String.Empty Then
                POSBuissnes.Product.UpdatetMultQTy(txtP_Barcode.Text, CmbStoreQty.SelectedValue, txtQtyStore.Text, CompID, cmbBranches.SelectedValue)
            End If
        Else
            If Not txtQtyStore.Text = "" AndAlso Not txtQtyStore.Text = String.Empty Then
                POSBuissnes.Product.InsertMulteQty(txtP_Barcode.Text, CmbStoreQty.SelectedValue, txtQtyStore.Text, txtCost.Text, CompID, cmbBranches.SelectedValue)
            End If
        End If
        ' Clearing the box after every click means a second click without new input saves nothing.
        txtQtyStore.Text = ""
    End Sub
End Class
