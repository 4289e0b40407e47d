Partial Public Class frmFrontOffice
    ''' <summary>
    ''' The number buttons type the quantity of the next item into the buffer that the barcode
    ''' entry reads (QtyInBuffer); the fraction buttons put a part quantity there instead.
    ''' </summary>
    Private Sub btn_Number_Click(sender As Object, e As EventArgs) Handles btn_Zero.Click, btn_One.Click, btn_Two.Click, btn_Three.Click, btn_Four.Click, btn_Five.Click, btn_Six.Click, btn_Siven.Click, btn_Eight.Click, btn_Nine.Click
        QtyInBuffer &= Array.IndexOf(New Button() {btn_Zero, btn_One, btn_Two, btn_Three, btn_Four, btn_Five, btn_Six, btn_Siven, btn_Eight, btn_Nine}, sender).ToString
        lblQtyInBuffer.Text = QtyInBuffer
        tbBarCode.Focus()
    End Sub

    Private Sub btn_Fraction_Click(sender As Object, e As EventArgs) Handles btn_Half.Click, btn_Quarter.Click, btn_HalfQuarter.Click
        If sender Is btn_Half Then
            QtyInBuffer = "0.5"
        ElseIf sender Is btn_Quarter Then
            QtyInBuffer = "0.25"
        Else
            QtyInBuffer = "0.75"
        End If
        lblQtyInBuffer.Text = QtyInBuffer
        tbBarCode.Focus()
    End Sub

    ''' <summary>Shows the items that fell to their minimum stock during this sale, by name.</summary>
    Private Sub btn_Alart_Click(sender As Object, e As EventArgs) Handles btn_Alart.Click
        Using frm As New frm_Msg(ProductNameOutlimitOfRequest, False, 0)
            frm.ShowDialog()
        End Using
        ProductNameOutlimitOfRequest = ""
        btn_Alart.Visible = False
        tbBarCode.Focus()
    End Sub

    ''' <summary>Checks the invoice out directly, without the payments screen.</summary>
    Private Sub btn_CloseAuto_Click(sender As Object, e As EventArgs) Handles btn_CloseAuto.Click
        bCloseTheInvoiceAutomaticForTableReservation = True
        btn_Total_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the cash drawer the way a cash sale does, after the open-cash password when one is set.
    ''' </summary>
    Private Sub btn_OpenCash_Click(sender As Object, e As EventArgs) Handles btn_OpenCash.Click
        If sOpenCashPassword.Trim <> "" AndAlso Not CheckIfPasswordIsCorrect(sOpenCashPassword) Then
            tbBarCode.Focus()
            Exit Sub
        End If
        If OpenCashType = 1 Then
            If OpenCashDrawer.OpenCashDrawerFunction(CashPriterName) Then Invoice.CashDrawe_Action(User_ID)
        ElseIf OpenCashType = 0 Then
            Try
                CheckOpenDrawer()
                System.Diagnostics.Process.Start(RunPahe.FullName & "\opendrw")
                Invoice.CashDrawe_Action(User_ID)
            Catch ex As Exception
                ShowMessage("SoftwareOpenCashNotAttachWithFilesProgramPleaseCallTechnicalSupport")
            End Try
        End If
        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' Holds the order again in split-and-merge mode: the lines picked in the table picker go to
    ''' the table picked there, the rest stays on this one; the next Hold is a plain one again.
    ''' </summary>
    Private Sub btn_SplitTables_Click(sender As Object, e As EventArgs) Handles btn_SplitTables.Click
        IsSplitAndMarge = True
        HoledTable(sender, e)
        IsSplitAndMarge = False
    End Sub

    ''' <summary>The chosen price level (1 to 3) redraws the items at that price.</summary>
    Private Sub cmbTypePrice_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTypePrice.SelectionChangeCommitted
        If cmbTypePrice.SelectedValue = 1 Or cmbTypePrice.SelectedValue = 2 Or cmbTypePrice.SelectedValue = 3 Then
            TypePrice = cmbTypePrice.SelectedValue
            CreateItemOfGroupAndAddToPanel()
        End If
        tbBarCode.Focus()
    End Sub
End Class
