' Handles the purchase form's price-type combo: a user's choice of price type 1, 2 or 3 sets
' typePrice and a supplier type, rebuilds the item panel, then reloads the supplier list for that
' supplier type.
Imports POSBuissnes

Partial Public Class frmPurchase
    Inherits System.Windows.Forms.Form

    Private Sub groupItemPNL_Paint(sender As Object, e As PaintEventArgs) Handles groupItemPNL.Paint, itemOfGroupPNL.Paint, LogoPanel.Paint

    End Sub

    Private Sub cmbTypePrice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTypePrice.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item, so setting the combo from
    ''' code does not reload anything.
    ''' </summary>
    Private Sub cmbTypePrice_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTypePrice.SelectionChangeCommitted

        If cmbTypePrice.SelectedValue = 1 Then
            typePrice = 1
            SuppType = 0
            CreateItemOfGroupAndAddToPanel()

        ElseIf cmbTypePrice.SelectedValue = 2 Then
            typePrice = 2
            SuppType = 0
            CreateItemOfGroupAndAddToPanel()
        ElseIf cmbTypePrice.SelectedValue = 3 Then
            typePrice = 3
            ' Only price type 3 can use supplier type 1, and only when ReplaceP1P2 is set.
            If ReplaceP1P2 = True Then
                SuppType = 1
            Else
                SuppType = 0
            End If
            CreateItemOfGroupAndAddToPanel()

        End If
        ' This also runs for a value outside 1–3, keeping the previous SuppType.
        cmbSuppliersNames.DataSource = Supplier.GetAll_SupplierInformations(CStr(SuppType)).Tables(0)
        cmbSuppliersNames.DisplayMember = "Sup_Name"
        cmbSuppliersNames.ValueMember = "Sup_ID"
        tbBarCode.Focus()


    End Sub

    Private Sub lblChange_Click(sender As Object, e As EventArgs) Handles lblChange.Click, lblSubTotal.Click, lblTAXTOTAL.Click

    End Sub
End Class
