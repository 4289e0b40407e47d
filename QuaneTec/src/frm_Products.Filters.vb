Partial Public Class frm_Products
    ''' <summary>
    ''' A new main category refills the stock count, as ticking the sub-category box does: while
    ''' that box is ticked the change of index does it with the sub-categories of the new main
    ''' category, else the user's choice does it, so a choice runs it once.
    ''' </summary>
    Private Sub ComMainCategories_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComMainCategories.SelectionChangeCommitted
        If Not CB_Categories.Checked Then CB_Categories_CheckedChanged(sender, e)
    End Sub
    Private Sub ComMainCategories_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComMainCategories.SelectedIndexChanged
        If CB_Categories.Checked Then CB_Categories_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The listing of all materials follows the chosen sub-category and store; a count typed in by
    ''' hand is left as it is. The sub-category filters only while its box is ticked; unticked,
    ''' FillItem refills this list itself, and following that change would call it without end.
    ''' </summary>
    Private Sub ComCategories_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComCategories.SelectedIndexChanged, cmbAllStores.SelectionChangeCommitted
        If sender Is ComCategories AndAlso Not CB_Categories.Checked Then Exit Sub
        If CB_Inventoryofallmaterials.Checked Then FillItem()
    End Sub

    Private Sub txtp_Price2_GotFocus(sender As Object, e As EventArgs) Handles txtp_Price2.GotFocus
        txtp_Price2.SelectAll()
    End Sub

    Private Sub btn_Keyboard1_Click(sender As Object, e As EventArgs) Handles btn_Keyboard1.Click
        ' Reuses the running keyboard and starts a new one only when none exists or it has exited.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If
            oskProcess = Process.Start("osk")
        End If
    End Sub

    ''' <summary>
    ''' An edited cost row goes to ChangedDT, the list that btn_SaveChange saves; a later edit of the
    ''' same item replaces its earlier entry.
    ''' </summary>
    Private Sub gvCostProduct_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles gvCostProduct.CellEndEdit
        Dim row As DataGridViewRow = gvCostProduct.Rows(e.RowIndex)
        Dim barcode As String = row.Cells("Col_CostBarcode").Value.ToString
        For i As Integer = ChangedDT.Rows.Count - 1 To 0 Step -1
            If ChangedDT.Rows(i)("Barcode").ToString = barcode Then ChangedDT.Rows.RemoveAt(i)
        Next
        ChangedDT.Rows.Add(barcode, row.Cells("Col_PCost").Value, row.Cells("Col_PriceSale1").Value, row.Cells("Col_TaxPer").Value,
                           row.Cells("Col_CurrentQnty").Value, row.Cells("P_ID").Value, row.Cells("Col_PADesc").Value,
                           row.Cells("Col_ValidPeriod1").Value, row.Cells("Col_PriceSale2").Value)
    End Sub

    ''' <summary>
    ''' Saves the stock count: each counted item's actual quantity becomes its quantity in the chosen
    ''' store, at its cost.
    ''' </summary>
    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        For Each row As DataGridViewRow In gvInventoryProduct.Rows
            If row.IsNewRow OrElse row.Cells("Col_ActualQuantity").Value Is Nothing OrElse IsDBNull(row.Cells("Col_ActualQuantity").Value) Then Continue For
            Product.UpdateCurrentQuantityProduct(row.Cells("Col_Barcod").Value.ToString, Val(row.Cells("Col_ActualQuantity").Value.ToString),
                                                 cmbAllStores.SelectedValue, Val(row.Cells("Col_Cost").Value.ToString), CompID, cmbBranches.SelectedValue)
        Next
        Call New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0).ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves as the Save button does, with the same checks, but leaves the form open for the next
    ''' item (AddNewRecord and UpdateRecord without their Save-button flag).
    ''' </summary>
    Private Sub btn_SaveNext_Click(sender As Object, e As EventArgs) Handles btn_SaveNext.Click
        If IsPurchases Then PurBarcode = txtP_Barcode.Text
        If Val(txtCost.Text) > Val(txtp_Price1.Text) Then
            Call New frm_Msg(ChangeMessages("Costgratherthansaleprice"), False, 0).ShowDialog()
            txtCost.Text = "0"
            txtCost.Focus()
            Exit Sub
        End If
        If checkValid() = False Then Exit Sub
        If CaptureType > 0 Then SaveImageFile()
        If Opr = 1 Then
            If CheckBarcode() Then AddNewRecord()
        ElseIf Opr = 2 Then
            If NoDaysReminder = False Then
                Dim objfrm As New frm_Payment(-1)
                objfrm.ShowDialog()
                If objfrm.V_ActvationType = -1 Then Exit Sub
                ActvateMass(objfrm.V_ActvationType)
            End If
            UpdateRecord()
        End If
        CB_SortByID.Checked = True
        AddBarcode_Arr = New ArrayList
    End Sub
End Class
