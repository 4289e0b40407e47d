Imports POSBuissnes

Partial Public Class Frm_PurchaseGalvazo
    ''' <summary>
    ''' A newly chosen supplier sets the payment days, pay type and invoice tax as Enter in the
    ''' supplier box does.
    ''' </summary>
    Private Sub cmdCustumerName_SelectedValueChanged(sender As Object, e As EventArgs)
        If cmbSuppliersNames.SelectedValue Is Nothing OrElse Not IsNumeric(cmbSuppliersNames.SelectedValue) Then Exit Sub
        cmbSuppliersNames_KeyDown(cmbSuppliersNames, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Puts the item of the entry boxes on the invoice, or into the line being edited.
    ''' </summary>
    Private Sub AddProductToGVByBarcode(ByVal bIsItemPerHour As Boolean)
        If tbBarCode.Text.Trim = "" OrElse lblItemName.Text = "" Then Exit Sub
        Dim row As DataRow = Nothing
        If AddOrEdit = "EDIT" Then
            row = dtsAllTable.Tables(0).AsEnumerable().FirstOrDefault(Function(r) r("P_ID").ToString.Trim = tbBarCode.Text.Trim)
        End If
        Dim isNew As Boolean = row Is Nothing
        If isNew Then row = dtsAllTable.Tables(0).NewRow()
        row("P_ID") = tbBarCode.Text.Trim
        row("Barcode") = tbBarCode.Text.Trim
        row("ItemName") = lblItemName.Text
        row("P_Cost") = Val(txtCost.Text)
        row("Quantity") = Val(txtQuantity.Text)
        row("Discount") = Val(txtDiscountPer.Text)
        row("DiscountV") = Val(txtDiscountValue.Text)
        row("Tax") = Val(cmbTax.Text)
        row("TaxV") = Val(lblTaxValue.Text)
        row("TotalPrice") = Val(txtCost.Text) * Val(txtQuantity.Text) + Val(lblTaxValue.Text) - Val(txtDiscountValue.Text)
        row("Bouns") = Val(txtBonus.Text)
        If IsDate(mtxtExpiryDate.Text) Then row("ExpairyDate") = CDate(mtxtExpiryDate.Text)
        If isNew Then dtsAllTable.Tables(0).Rows.Add(row)
        AddOrEdit = "ADD"
        Btn_UpdateItem.Visible = False
        tbBarCode.Clear()
        lblItemName.Text = ""
        txtCost.Clear()
        txtQuantity.Text = "1"
        txtDiscountPer.Text = "0"
        txtDiscountValue.Text = "0"
        txtBonus.Text = "0"
        lblTaxValue.Text = "0"
        lblTotal.Text = "0"
        MoneyRequiredRet()
    End Sub

    ''' <summary>
    ''' Loads the saved purchase of txtTransNo into the invoice; a number with no purchase ends the
    ''' stepping of the timer.
    ''' </summary>
    Private Sub TimerChangeinv()
        Dim dt As DataTable = Purchase.PrintPurchases(Val(txtTransNo.Text))
        dtsAllTable.Tables(0).Rows.Clear()
        If dt.Rows.Count = 0 Then
            TimerIsDone = True
            Exit Sub
        End If
        tbSupplierInvoiceNumber.Text = dt.Rows(0)("SupplierInvoiceNumber").ToString
        txtNots.Text = dt.Rows(0)("Note").ToString
        mtxtTransDate.Text = CDate(dt.Rows(0)("Sell_Date")).ToShortDateString
        For Each src As DataRow In dt.Rows
            Dim row As DataRow = dtsAllTable.Tables(0).NewRow()
            row("P_ID") = src("Item_Barcode")
            row("Barcode") = src("Item_Barcode")
            row("ItemName") = src("Products_Desc")
            row("P_Cost") = Val(src("Unit_Price").ToString)
            row("Quantity") = Val(src("Qty").ToString)
            row("Discount") = Val(src("Discount_Per").ToString) * 100
            row("DiscountV") = Val(src("Unit_Price").ToString) * Val(src("Qty").ToString) - Val(src("NetValue").ToString)
            row("Tax") = Val(src("Tax_Per").ToString) * 100
            row("TaxV") = Val(src("TotalValue").ToString) - Val(src("NetValue").ToString)
            row("TotalPrice") = Val(src("TotalValue").ToString)
            row("Bouns") = Val(src("Bouns").ToString)
            If IsDate(src("ExpiryDate").ToString) Then row("ExpairyDate") = CDate(src("ExpiryDate"))
            dtsAllTable.Tables(0).Rows.Add(row)
        Next
        MoneyRequiredRet()
    End Sub

    ''' <summary>
    ''' Before the edited purchase is saved again, each line takes the quantity (with bonus) that
    ''' the saved invoice put in the same store, so only the difference moves the stock.
    ''' </summary>
    Private Sub ReQty(ByVal StoreNo As Object, ByVal ReceivedStore As Object, ByVal BranchNo As Object, ByVal Purchase_Status_No As Object)
        Dim sameStore As Boolean = Val(StoreNo) = Val(cmbStore.SelectedValue)
        Dim dtOld As DataTable = Purchase.GetSlaveQTY(Val(txtTransNo.Text))
        For Each row As DataRow In dtsAllTable.Tables(0).Rows
            row("OldQty") = 0
            If Not sameStore Then Continue For
            For Each old As DataRow In dtOld.Rows
                If old("Item_Barcode").ToString.Trim = row("Barcode").ToString.Trim Then row("OldQty") = Val(old("OldQty").ToString)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Clears the purchase header for a new transaction number.
    ''' </summary>
    Private Sub ClearMaster()
        tbSupplierInvoiceNumber.Text = ""
        txtNots.Text = ""
        mtxtTransDate.Text = DateTime.Now.ToShortDateString()
        If cmbSuppliersNames.Items.Count > 0 Then cmbSuppliersNames.SelectedIndex = 0
        dtsAllTable.Tables(0).Rows.Clear()
        MoneyRequiredRet()
    End Sub
End Class
