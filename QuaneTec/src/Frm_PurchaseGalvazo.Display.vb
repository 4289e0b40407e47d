Partial Public Class Frm_PurchaseGalvazo
    ''' <summary>
    ''' Shows the last item and the invoice total on the customer's pole display.
    ''' </summary>
    Private Sub SendTextToCOM()
        POSBuissnes.PrintCrystalReport.SetTextForCustomerDisplayCOM(modGame.sItemName, btn_Save.Text.Trim)
    End Sub
End Class
