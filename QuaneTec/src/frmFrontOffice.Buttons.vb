Partial Public Class frmFrontOffice
    ''' <summary>Finds an item by part of its name and adds it as its barcode would.</summary>
    Private Sub btn_SearchAboutItemByName_Click(sender As Object, e As EventArgs) Handles btn_SearchAboutItemByName.Click
        Using frm As New frm_SearchAboutItemByPartOfName("", False, LocalBranchNo)
            frm.ShowDialog()
            If frm.isDoneAndSave Then
                tbBarCode.Text = frm.sBarcode
                AddProductToGVByBarcode(False)
            End If
        End Using
        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' The invoices of the day, to reprint one, behind the cashier's reprint password when one is
    ''' set; an invoice chosen for update there comes into the order, and the sale saves over it.
    ''' </summary>
    Private Sub btn_PrintLastInvoice_Click(sender As Object, e As EventArgs) Handles btn_PrintLastInvoice.Click
        Dim Password As String = dtCashier.Rows(0)("PrintInvoice").ToString.Trim
        If Password = "" OrElse CheckIfPasswordIsCorrect(Password) Then
            Using frm As New Frm_AllInvoiceOfTheCurrentDay(dtCashier.Rows(0)("NoRePrintInvoices").ToString)
                frm.ShowDialog()
                If frm.invoiceNo <> 0 Then
                    EditInvoiceNo = frm.invoiceNo
                    changeValQty = frm.ChangeQtyWhenUpdate
                    dtsAllTable.Tables(0).Rows.Clear()
                    FillInfoInvoiceToDtsAllTableInRestMain(Invoice.Get_SlaveInvoice(EditInvoiceNo, CSModule.GetPos))
                    ' The quantities before the update, which the update moves the stock by.
                    DtUpdate = dtsAllTable.Tables(0).Copy
                    DtUpdate.Columns("Quantity").ColumnName = "Qty"
                    MoneyRequired()
                End If
            End Using
        End If
        tbBarCode.Focus()
    End Sub

    ''' <summary>The serial numbers of the selected line, ticked for its quantity; the save records them.</summary>
    Private Sub btn_Serial_Click(sender As Object, e As EventArgs) Handles btn_Serial.Click
        If nformationOFOrdersGV.SelectedRows.Count = 0 Then Exit Sub
        Dim line As DataRow = dtsAllTable.Tables(0).Rows(nformationOFOrdersGV.SelectedRows(0).Index)
        Using frm As New Frm_InvSerial(ReturnInvoice, InvoiceNo, False)
            frm.Barcode = line("Barcode").ToString
            frm.Qty = CInt(Val(line("Quantity").ToString))
            frm.dsInformastionserialSelected = dsInformastionserial2
            frm.ShowDialog()
        End Using
        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' Holds the order as a delivery (call centre) order, after its delivery details are taken, or
    ''' brings a held delivery order back when the order is empty.
    ''' </summary>
    Private Sub btn_HoldCallCenter_Click(sender As Object, e As EventArgs) Handles btn_HoldCallCenter.Click
        If nformationOFOrdersGV.Rows.Count > 0 AndAlso nR_ID = -1 Then
            DTabelCustmerID = cmdCustumerName.SelectedValue
            Cname = cmdCustumerName.Text
            Using frm As New frm_DiliveryInformation
                frm.ShowDialog()
            End Using
        End If
        CallCenterHold()
    End Sub

    ''' <summary>A new customer card; the customer saved there becomes the customer of the sale.</summary>
    Private Sub Btn_Customer_Click(sender As Object, e As EventArgs) Handles Btn_Customer.Click
        Using frm As New frm_Customer(False, False)
            frm.CloseWhenSave = True
            frm.ShowDialog()
            AddNewCustomerFormScreenPayment(frm.isDoneAndSave)
            If frm.isDoneAndSave Then cmdCustumerName.SelectedValue = CInt(frm.CustomerIDReturn)
        End Using
        tbBarCode.Focus()
    End Sub
End Class
