Imports POSBuissnes

Partial Public Class frmPurchase
    ''' <summary>
    ''' A supplier outside the tax is shown in green and its lines are bought without tax.
    ''' </summary>
    Private Sub cmdCustumerName_SelectedValueChanged(sender As Object, e As EventArgs)
        If cmbSuppliersNames.SelectedValue Is Nothing OrElse Not IsNumeric(cmbSuppliersNames.SelectedValue) Then Exit Sub
        Dim DT As DataTable = Supplier.GetSupplierInformations_ByID(cmbSuppliersNames.SelectedValue).Tables(0)
        If DT.Rows.Count = 0 Then Exit Sub
        If IsDBNull(DT.Rows(0)("Sup_UnderTax")) OrElse CBool(DT.Rows(0)("Sup_UnderTax")) Then
            cmbSuppliersNames.ForeColor = Color.Black
            MoneyRequired()
        Else
            cmbSuppliersNames.ForeColor = Color.Green
            TaxFree()
        End If
    End Sub

    ''' <summary>
    ''' Adds the item of the barcode box as its item button would add it.
    ''' </summary>
    Public Sub AddProductToGVByBarcode(ByVal bIsItemPerHour As Boolean)
        Dim dt As DataTable = Rest.GetItemInformationByBarcode(tbBarCode.Text.Trim, CompID, LocalBranchNo)
        If dt.Rows.Count = 0 Then
            Dim f As New frm_Msg(ChangeMessages("UknownBarcodenumber"), False, 0)
            f.ShowDialog()
            Exit Sub
        End If
        nButtonGroupID = dt.Rows(0)("P_SubCat_No").ToString
        Dim btn As New Button With {.Name = "btn" & dt.Rows(0)("P_ID").ToString, .Text = dt.Rows(0)("P_ADesc").ToString}
        DynamicButtonItems_Click(btn, EventArgs.Empty)
        tbBarCode.Clear()
    End Sub

    ''' <summary>
    ''' Opens the sizes and flavours of the item and adds the chosen one.
    ''' </summary>
    Private Sub GetTheFlavorsItemSize(ByVal ItemID As Object)
        modGame.nProductID = ItemID
        Using Frm_x As New frm_Flavors()
            Frm_x.bIsPurchaseFlavers = True
            Frm_x.ShowDialog()
            If Frm_x.bIsSaveClick AndAlso Frm_x.sNewBarcode <> "" Then
                tbBarCode.Text = Frm_x.sNewBarcode
                AddProductToGVByBarcode(False)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' F6 and F11 from an empty barcode box go to the supplier list.
    ''' </summary>
    Private Sub Button4_Click_1(sender As Object, e As EventArgs)
        cmbSuppliersNames.Focus()
        cmbSuppliersNames.DroppedDown = True
    End Sub
End Class
