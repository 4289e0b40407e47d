Partial Public Class frmPurchase
    ''' <summary>Checks the invoice out directly, without the payments screen.</summary>
    Private Sub btnCloseAuto_Click(sender As Object, e As EventArgs) Handles btnCloseAuto.Click
        bCloseTheInvoiceAutomaticForTableReservation = True
        btnTotal_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the cash drawer as a cash invoice does, after the open-cash password when one is set.
    ''' </summary>
    Private Sub btnOpenCash_Click(sender As Object, e As EventArgs) Handles btnOpenCash.Click
        If sOpenCashPassword.Trim <> "" Then
            Using frm As New frm_Password(False)
                frm.ShowDialog()
                If frm.returnVlue.ToString <> sOpenCashPassword.Trim Then
                    tbBarCode.Focus()
                    Exit Sub
                End If
            End Using
        End If
        If OpenCashType = 1 Then
            If POSBuissnes.OpenCashDrawer.OpenCashDrawerFunction(CashPriterName) Then POSBuissnes.Invoice.CashDrawe_Action(User_ID)
        ElseIf OpenCashType = 0 Then
            Try
                Process.Start(RunPahe.FullName & "\opendrw")
                POSBuissnes.Invoice.CashDrawe_Action(User_ID)
            Catch ex As Exception
                Call New frm_Msg(ChangeMessages("ProgramopencashUnattachedonversionpleaserefertotheofficial"), False, 0).ShowDialog()
            End Try
        End If
        tbBarCode.Focus()
    End Sub

    ''' <summary>The invoice tax choice changes the totals, so they are worked out again.</summary>
    Private Sub cmbInvoiceTax_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbInvoiceTax.SelectionChangeCommitted, cmbInvoiceTax.SelectedIndexChanged
        MoneyRequired()
        tbBarCode.Focus()
    End Sub
End Class
