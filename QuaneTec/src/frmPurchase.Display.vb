Partial Public Class frmPurchase
    ''' <summary>
    ''' Shows the last item and the invoice total on the customer's pole display.
    ''' </summary>
    Private Sub SendTextToCOM()
        POSBuissnes.PrintCrystalReport.SetTextForCustomerDisplayCOM(modGame.sItemName, btnTotal.Text.Trim)
    End Sub
End Class
