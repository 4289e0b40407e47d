Partial Public Class frmFrontOffice
    ''' <summary>
    ''' Shows the outcome of an operation (a return, a wasted or sample item, a staff meal) in the
    ''' change box: its caption takes the operation and its value the result. The caption goes back
    ''' to "Change" with the next sale.
    ''' </summary>
    Private Sub UpdateLabelTheChange(ByVal Operation As String, ByVal Result As String)
        lbl_Change.Text = ChangeMessages(Operation)
        lbl_ChangeValue.Text = ChangeMessages(Result)
    End Sub

    ''' <summary>
    ''' The drawer program opendrw must be in the run folder; when it is missing this throws, and
    ''' the caller tells the cashier.
    ''' </summary>
    Private Sub CheckOpenDrawer()
        If Not IO.File.Exists(IO.Path.Combine(RunPahe.FullName, "opendrw")) AndAlso Not IO.File.Exists(IO.Path.Combine(RunPahe.FullName, "opendrw.exe")) Then
            Throw New IO.FileNotFoundException("opendrw", IO.Path.Combine(RunPahe.FullName, "opendrw"))
        End If
    End Sub

    ''' <summary>
    ''' Shows the last item and the invoice total on the customer's pole display.
    ''' </summary>
    Private Sub SendTextToCOM()
        POSBuissnes.PrintCrystalReport.SetTextForCustomerDisplayCOM(modGame.sItemName, btn_Total.Text.Trim)
    End Sub

    ''' <summary>
    ''' Sends an order (an invoice, or a held table when InvoiceNo is 0) to the order screens with
    ''' its status and note.
    ''' </summary>
    Private Sub DealingWithScreenTransactions(ByVal OrderStatus As String, ByVal InvoiceNo As Integer, ByVal TableNo As Integer, ByVal Note As String)
        POSBuissnes.ScreenTransactions.Insert_ScreenTransaction(1, OrderStatus, Date.Now, InvoiceNo, TableNo, PointNumber, CompID, LocalBranchNo, If(Note, ""))
    End Sub

    Private Sub ShowMessage(ByVal MsgText As String)
        Dim frm As New frm_Msg(SharedFunction.ChangeMessages(MsgText), False, 0)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends a new sale to the tax service.
    ''' </summary>
    Private Sub TransferInvoicesToTax(ByVal InvoiceNo As Integer)
        Try
            oShared.TransferInvoicesToTax(POSBuissnes.A_SharedClass.enInvoiceTypeTransfer.InvoiceNew, InvoiceNo)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends a return made against invoice InvoiceNo to the tax service.
    ''' </summary>
    Private Sub TransferReturnInvoicesToTax(ByVal InvoiceNo As Integer)
        Try
            oShared.TransferInvoicesToTax(POSBuissnes.A_SharedClass.enInvoiceTypeTransfer.InvoiceRetrun, InvoiceNo)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the card-payment slip of the sale with the program's card settings.
    ''' </summary>
    Private Sub PrintIntegrationReport(ByVal InvNo As Integer)
        POSBuissnes.PrintCrystalReport.PrintIntegrationReport(InvNo, CardSetting, PrintReportIntegration)
    End Sub
End Class
