Partial Public Class frm_Products
    ''' <summary>
    ''' A new main category refills the sub-categories (when their box is ticked) and the stock
    ''' count, as ticking the sub-category box does.
    ''' </summary>
    Private Sub ComMainCategories_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComMainCategories.SelectionChangeCommitted
        CB_Categories_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The listing of all materials follows the chosen sub-category and store; a count typed in by
    ''' hand is left as it is.
    ''' </summary>
    Private Sub ComCategories_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComCategories.SelectedIndexChanged, cmbAllStores.SelectionChangeCommitted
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
End Class
