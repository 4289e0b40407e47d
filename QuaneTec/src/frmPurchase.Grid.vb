Partial Public Class frmPurchase
    ''' <summary>
    ''' A click on a line's quantity or cost opens the keypad, as the sales screen's grid does. The
    ''' typed value replaces it (a cost typed with its tax, as a price typed for an item), and the
    ''' line is worked out again.
    ''' </summary>
    Private Sub nformationOFOrdersGV_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles nformationOFOrdersGV.CellMouseClick
        If e.RowIndex = -1 Then Exit Sub
        Dim row As DataRow = dtsAllTable.Tables(0).Rows(e.RowIndex)
        SelectedRowIndex = e.RowIndex
        sItemName = row("ItemName").ToString
        dMaxDiscountForSelectedItem = row("SalePrice") * row("Quantity")
        If e.ColumnIndex <> Qty.Index AndAlso e.ColumnIndex <> Column2.Index AndAlso e.ColumnIndex <> UnitPriceWithTDS.Index Then Exit Sub
        nMaximumAmountForKeypad = 99999
        Using frm As New frm_Keypad(5)
            If frm.ShowDialog() <> DialogResult.OK OrElse Val(frm.returnVlue) <= 0 Then Exit Sub
            Dim value As Double = Val(frm.returnVlue)
            If e.ColumnIndex <> Qty.Index AndAlso cmbInvoiceTax.SelectedIndex = 0 AndAlso chkCostWithOutTax.Checked Then value /= 1 + row("Tax")
            row(nformationOFOrdersGV.Columns(e.ColumnIndex).DataPropertyName) = value
        End Using
        nformationOFOrdersGV_CellEndEdit(sender, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
    End Sub

    ''' <summary>
    ''' An edited quantity or cost gives the line its total, discount and tax again, as an item
    ''' button builds them, and then the invoice totals.
    ''' </summary>
    Private Sub nformationOFOrdersGV_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles nformationOFOrdersGV.CellEndEdit
        If e.RowIndex = -1 Then Exit Sub
        Dim row As DataRow = dtsAllTable.Tables(0).Rows(e.RowIndex)
        If e.ColumnIndex = UnitPriceWithTDS.Index Then row("SalePrice") = row("UnitPriceWithTDS")
        ProductPrice = row("SalePrice")
        DiscounPerc = row("Discount")
        TaxPerc = row("Tax")
        row("UnitPriceWithTDS") = ProductPrice
        row("TotalPrice") = ProductPrice * row("Quantity")
        row("DiscountV") = DiscounValue * row("Quantity")
        row("TaxV") = TaxValue * row("Quantity")
        row("ServicesV") = ServiceValue * row("Quantity")
        dMaxDiscountForSelectedItem = row("TotalPrice")
        MoneyRequired()
    End Sub

    ''' <summary>
    ''' A quantity or cost typed into its cell must be a number above zero, or the cell stays in
    ''' edit.
    ''' </summary>
    Private Sub nformationOFOrdersGV_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles nformationOFOrdersGV.CellValidating
        If Not nformationOFOrdersGV.IsCurrentCellInEditMode Then Exit Sub
        If e.ColumnIndex = Qty.Index OrElse e.ColumnIndex = Column2.Index OrElse e.ColumnIndex = UnitPriceWithTDS.Index Then
            e.Cancel = Not IsNumeric(e.FormattedValue) OrElse Val(e.FormattedValue) <= 0
        End If
    End Sub

    ''' <summary>
    ''' The delete image of a line removes the line once confirmed, as column 0 does on the sales
    ''' screen.
    ''' </summary>
    Private Sub nformationOFOrdersGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles nformationOFOrdersGV.CellContentClick
        If e.RowIndex = -1 OrElse e.ColumnIndex <> Column3.Index Then Exit Sub
        If MessageBox.Show(ChangeMessages("SureDeleteItem") & dtsAllTable.Tables(0).Rows(e.RowIndex)("ItemName") & " ? ", ChangeMessages("Message"),
                           MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.OK Then Exit Sub
        dtsAllTable.Tables(0).Rows(e.RowIndex).Delete()
        MoneyRequired()
    End Sub

    ''' <summary>
    ''' Item prices are shown with or without tax as the box says, so the item buttons are built
    ''' again. The designer checks the box before Load has read the settings that the buttons use.
    ''' </summary>
    Private Sub chkCostWithOutTax_CheckedChanged(sender As Object, e As EventArgs) Handles chkCostWithOutTax.CheckedChanged
        If arrSetting Is Nothing Then Exit Sub
        CreateItemOfGroupAndAddToPanel()
    End Sub

    ''' <summary>
    ''' The price type list sits on the logo panel and is hidden once an item is added; a double
    ''' click on the panel shows it again.
    ''' </summary>
    Private Sub LogoPanel_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles LogoPanel.MouseDoubleClick
        cmbTypePrice.Visible = True
    End Sub

    ''' <summary>
    ''' The customer display that Load showed closes with the screen.
    ''' </summary>
    Private Sub frmPurchase_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If DisplayCustomerScreen Then ofrmOrderInformation.Close()
    End Sub
End Class
