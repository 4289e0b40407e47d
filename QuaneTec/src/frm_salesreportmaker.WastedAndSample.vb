' Builds the wasted-and-sample report and a set of per-branch totals for the sales report form.
' FillGV_AllMasterInvoiceWS loads the master list from the WS filter controls and then fills the
' detail grid from the master's first row. The click, key, date and combo handlers reload the
' master list or the detail grid. SelectedRowIndexWS is shared between the click and key handlers.
' FillExpensesBranches decrypts each branch row's connection fields and adds that branch's
' expenses, receipts, begin value, gift, point, gift-card and delivery figures into the form's
' labels.
Imports System.Data.SqlClient
Imports POSBuissnes
Imports POSDataAccess
Imports WMPLib

Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its error text for the WS start and end time boxes decides whether the typed time is used as
    ''' a filter.
    ''' </summary>
    Friend WithEvents ErrorProviderTime As ErrorProvider
    Friend WithEvents cmdOrderType As ComboBox
    Friend WithEvents cmdPaymentType As ComboBox
    Friend WithEvents cmdCustomers As ComboBox

    Dim FirstTime As Boolean
    Dim InvBatchNo As Integer

    ''' <summary>
    ''' Holds the current master result set, so the handlers can read its first row's Master_No and
    ''' MasterWS_Type.
    ''' </summary>
    Dim dtAllMasterInvoiceWS As DataTable
    ''' <summary>
    ''' Passed as-is to the delivery query in FillExpensesBranches.
    ''' </summary>
    Dim TotalReturnsValue As Double
#Region "Decryption"
    '############################ Decryption ############################
    Dim cryptIV() As Byte
    Dim cryptKey As String

    'Returning Decrypted String from a given Encrypted String
    Public Function Decrypt(ByVal myText As String) As String
        ' Decodes Base64 text and TripleDES-decrypts it. The key is the MD5 hash of the UTF-8
        ' bytes of cryptKey, and the IV is cryptIV. Empty input, or any exception while decoding
        ' or decrypting, gives an empty string rather than an error.
        Dim utf8Encoding As New System.Text.UTF8Encoding 'For encoding and decoding
        Dim descryptprovider As New System.Security.Cryptography.TripleDESCryptoServiceProvider 'Giving the algorithm
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider 'For key generation
        Dim b As Byte()
        Try
            If myText.Length = 0 Then
                Decrypt = ""
                Exit Function
            End If
            b = Convert.FromBase64String(myText)
            descryptprovider.Key = md5.ComputeHash(utf8Encoding.GetBytes(cryptKey))
            descryptprovider.IV = cryptIV
            Decrypt = utf8Encoding.GetString(descryptprovider.CreateDecryptor().TransformFinalBlock(b, 0, b.Length))
        Catch ex As Exception
            Decrypt = ""
        End Try
    End Function

#End Region
    Sub FillGV_AllMasterInvoiceWS()
        dtAllMasterInvoiceWS = New DataTable
        ' The value ":" means no time filter. It is kept when the mask is blank or when
        ' ErrorProviderTime has flagged the box, so an invalid time is never sent to the query.
        Dim StTime As String = ":"
        If mtbStartTimeWS.Text.Trim <> ":" Then
            If ErrorProviderTime.GetError(mtbStartTimeWS).Trim = "" Then
                StTime = mtbStartTimeWS.Text
            End If
        End If
        Dim EnTime As String = ":"
        If mtbEndTimeWS.Text.Trim <> ":" Then
            If ErrorProviderTime.GetError(mtbEndTimeWS).Trim = "" Then
                EnTime = mtbEndTimeWS.Text
            End If
        End If

        ' Dates go in short-date string form. The combo SelectedValue objects, possibly Nothing,
        ' are passed straight to the data call.
        dtAllMasterInvoiceWS = SalesReportMaker.dtAllMasterWastedAndSample(dtpStartDateWS.Value.ToShortDateString, dtpEndDateWS.Value.ToShortDateString,
                                                                           StTime, EnTime, cmdCashierWS.SelectedValue,
                                                                           cmdProductWS.SelectedValue, cmbGroupItemWS.SelectedValue, cmdTaxWS.SelectedValue,
                                                                           cmdPointsWS.SelectedValue, cmdOrderTypeWS.SelectedValue)

        gvAllMasterInvoiceWS.DataSource = dtAllMasterInvoiceWS

        If dtAllMasterInvoiceWS.Rows.Count > 0 Then

            lblTotalNumberOfInvoiceWS.Text = dtAllMasterInvoiceWS.Rows.Count
            ' The detail grid always follows the first master row after a reload, whichever row
            ' was selected before.
            Call Fill_GV_AllSlaveWastedAndSample(dtAllMasterInvoiceWS.Rows(0).Item("Master_No"),
                                                 dtAllMasterInvoiceWS(0).Item("MasterWS_Type"))
        Else
            lblTotalNumberOfInvoiceWS.Text = 0
            gvAllMasterInvoiceWS.DataSource = dtAllMasterInvoiceWS
            ' With no master rows, Master_No 0 and type -1 are passed so the detail grid is
            ' rebound from that query's result, and its labels reset when it returns no rows.
            Call Fill_GV_AllSlaveWastedAndSample(0, -1)

        End If
    End Sub
    Dim SelectedRowIndexWS As Integer
    ''' <summary>
    ''' Binds the detail rows for one master and type, then shows two figures: the sum of Qty and
    ''' the number of rows. For example, rows with Qty 2 and 3.5 show 5.5 and 2.
    ''' </summary>
    Private Sub Fill_GV_AllSlaveWastedAndSample(Optional ByVal MasterNo As Object = -1, Optional ByVal MasterWS_Type As Object = -1)
        Dim dtAllSlaveData As DataTable = SalesReportMaker.dtGetSlaveWastedAndSampleInformation(MasterNo, MasterWS_Type)

        gvSlaveInvoiceWS.DataSource = dtAllSlaveData
        If dtAllSlaveData.Rows.Count > 0 Then
            Dim TotalCount As Double = 0
            For I = 0 To dtAllSlaveData.Rows.Count - 1
                ' Qty is added through late-bound conversion, so a DBNull or non-numeric value
                ' would throw here.
                TotalCount += dtAllSlaveData.Rows(I).Item("Qty")
            Next
            lblTotalNumberOfItemWS.Text = TotalCount
            lblTotalCountItem.Text = dtAllSlaveData.Rows.Count
        Else
            lblTotalNumberOfItemWS.Text = 0
            lblTotalCountItem.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Keyboard navigation runs only when the grid has more than one row. SelectedRowIndexWS is
    ''' moved and kept within 0 to Rows.Count - 1. Keys.Next has the same value as Keys.PageDown, so
    ''' the PageDown branch can be reached.
    ''' </summary>
    Private Sub gvAllMasterInvoiceWS_KeyUp(sender As Object, e As KeyEventArgs) Handles gvAllMasterInvoiceWS.KeyUp
        If gvAllMasterInvoiceWS.Rows.Count > 1 Then
            If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Next Or e.KeyCode = Keys.PageUp Then
                If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
                    If SelectedRowIndexWS < gvAllMasterInvoiceWS.Rows.Count - 1 Then
                        SelectedRowIndexWS += 1
                    End If
                End If
                If e.KeyCode = Keys.Up Then
                    If (SelectedRowIndexWS <> 0) Then
                        SelectedRowIndexWS -= 1
                    End If
                End If
                If e.KeyCode = Keys.PageUp Then

                    SelectedRowIndexWS = 0
                End If
                If e.KeyCode = Keys.PageDown Then
                    SelectedRowIndexWS = gvAllMasterInvoiceWS.Rows.Count - 1
                End If
                If SelectedRowIndexWS > -1 Then
                    If SelectedRowIndexWS < gvAllMasterInvoiceWS.Rows.Count Then

                        ' The detail reload reads CurrentRow, not SelectedRowIndexWS. By KeyUp the
                        ' grid has already moved its current row on KeyDown, so the detail shown
                        ' follows the grid's own selection.
                        Call Fill_GV_AllSlaveWastedAndSample(DirectCast(gvAllMasterInvoiceWS.CurrentRow.DataBoundItem, DataRowView).Row.Item("Master_No"),
                                                            DirectCast(gvAllMasterInvoiceWS.CurrentRow.DataBoundItem, DataRowView).Row.Item("MasterWS_Type"))

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub gvAllMasterInvoiceWS_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvAllMasterInvoiceWS.CellClick
        ' A RowIndex of -1 is the column header, which has no bound row.
        If Not e.RowIndex = -1 Then
            Call Fill_GV_AllSlaveWastedAndSample(DirectCast(gvAllMasterInvoiceWS.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.Item("Master_No"),
                                                 DirectCast(gvAllMasterInvoiceWS.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.Item("MasterWS_Type"))
            ' Syncs the keyboard counter to the clicked row, so later Up and Down keys step from
            ' there.
            SelectedRowIndexWS = e.RowIndex
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both date pickers. It reloads only while FirstTime is False, so value
    ''' changes made while FirstTime is True do not query.
    ''' </summary>
    Private Sub dtpStartDateWS_ValueChanged(sender As Object, e As EventArgs) Handles dtpEndDateWS.ValueChanged, dtpStartDateWS.ValueChanged
        If FirstTime = False Then
            FillGV_AllMasterInvoiceWS()
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires on user selection only, so setting these combos in code does
    ''' not reload the grid.
    ''' </summary>
    Private Sub cmdOrderTypeWS_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdOrderTypeWS.SelectionChangeCommitted, cmdCashierWS.SelectionChangeCommitted, cmdPointsWS.SelectionChangeCommitted, cmdTaxWS.SelectionChangeCommitted
        FillGV_AllMasterInvoiceWS()
    End Sub

    ''' <summary>
    ''' Each label's text holds a running total across branches. Every branch iteration adds its
    ''' first-row figure to Val of the label's current text. The delivery value and cost are summed
    ''' in locals and written once after the loop.
    ''' </summary>
    Private Sub FillExpensesBranches()

        lblCashTotal.Text = FormatDecimals
        lblExpenses.Text = FormatDecimals
        lblReceipts.Text = FormatDecimals
        lblGiftTotalValue.Text = FormatDecimals
        lblPointValue.Text = FormatDecimals
        lblBeginValue.Text = FormatDecimals
        lblGiftCard.Text = FormatDecimals
        Dim DeliveryValue As Double = 0.0
        Dim DeliveryCost As Double = 0.0
        ' One pass per row of dtstore1. The three connection fields are decrypted before that
        ' row's queries run, and a field that fails to decrypt becomes an empty string.
        For I = 0 To dtstore1.Rows.Count - 1 'Branches

            BranchIPAddress = Decrypt(dtstore1.Rows(I).Item("IPAdress"))
            BranchDBName = Decrypt(dtstore1.Rows(I).Item("DBName"))
            BranchPass = Decrypt(dtstore1.Rows(I).Item("Pass"))
            '1- Get Total Expenses by days and cashiers

            Dim dtData_Temp As DataTable = Expense.GetAll_PointSalesByDate(dtpStartDate.Value.Date, dtpEndDate.Value.Date, cmdPoints.SelectedValue, cmdCashier.SelectedValue)
            If dtData_Temp.Rows.Count > 0 Then
                ' Only the first row of the result is used. Its Exp_Value is added to the running
                ' total already shown in the label.
                lblExpenses.Text = Val(lblExpenses.Text) + Val(dtData_Temp.Rows(0).Item("Exp_Value").ToString).ToString(FormatDecimals)
            End If
            '2-Get Total Receipt by days and cashiers (ActionType_Details-Activation)
            dtData_Temp = ReceiptVoucher.ReturnTotalDepositeByDate(cmdCustomers.SelectedValue, dtpStartDate.Value, dtpEndDate.Value)
            If dtData_Temp.Rows.Count > 0 Then
                lblReceipts.Text = Val(lblReceipts.Text) + Val(dtData_Temp.Rows(0).Item("Value").ToString).ToString(FormatDecimals)
            Else
                lblReceipts.Text = Val(lblReceipts.Text) + FormatDecimals

            End If

            '4-Get BeginValue by days and cashiers
            dtData_Temp = BeginValue.GetBeginValueFromDateToDate(dtpStartDate.Value.Date, dtpEndDate.Value.Date, cmdPoints.SelectedValue)
            If dtData_Temp.Rows.Count > 0 Then
                lblBeginValue.Text = Val(lblBeginValue.Text) + Val(dtData_Temp.Rows(0).Item("SumCashValue").ToString).ToString(FormatDecimals)
            Else
                lblBeginValue.Text = Val(lblBeginValue.Text) + FormatDecimals

            End If

            ' lblExpenses.Text is passed here after this branch's expenses were added. The
            ' delivery query therefore sees the running expense total up to and including this
            ' branch.
            Dim dtInvoiceDelivery = PrintCrystalReport.GetInvoicesHaveDelivary(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValue, modGame.DeliveryValue, lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, cmdCashier.Text, InvBatchNo)
            For k = 0 To dtInvoiceDelivery.Rows.Count - 1
                ' Delivery amounts are taken raw when tax is not included or SalePriceType is 1.
                ' Otherwise the DeliveryTax percent is added, so a DeliveryValue of 20 with
                ' DeliveryTax 14 adds 20 * 1.14 = 22.8.
                If CompanyIncludeTax = False Then
                    DeliveryValue += Convert.ToDouble(dtInvoiceDelivery.Rows(k).Item("DeliveryValue"))
                    DeliveryCost += Convert.ToDouble(dtInvoiceDelivery.Rows(k).Item("DeliveryCost"))
                Else
                    If SalePriceType = 1 Then
                        DeliveryValue += Convert.ToDouble(dtInvoiceDelivery.Rows(k).Item("DeliveryValue"))
                        DeliveryCost += Convert.ToDouble(dtInvoiceDelivery.Rows(k).Item("DeliveryCost"))
                    Else
                        DeliveryValue += Convert.ToDouble(dtInvoiceDelivery.Rows(k).Item("DeliveryValue")) * (1.0 + Convert.ToDouble(dtInvoiceDelivery.Rows(k).Item("DeliveryTax")) / 100.0)
                        DeliveryCost += Convert.ToDouble(dtInvoiceDelivery.Rows(k).Item("DeliveryCost")) * (1.0 + Convert.ToDouble(dtInvoiceDelivery.Rows(k).Item("DeliveryTax")) / 100.0)
                    End If
                End If

            Next

            ' The discount boxes are percent text converted to fractions, so "10" becomes 0.1.
            ' StartTime and EndTime are passed here, not the mtbStartTime and mtbEndTime text used
            ' by the delivery query.
            Dim dtTotalCanceledData = SalesReportUI.dtAllCostAndTotalGiftPaymentData(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, "", CompanyIncludeTax, SalePriceType)

            If dtTotalCanceledData.Rows.Count > 0 Then
                ' The TotalPrice of the first row is added to the gift total label.
                lblGiftTotalValue.Text = Val(lblGiftTotalValue.Text) + Val(dtTotalCanceledData.Rows(0).Item("TotalPrice").ToString).ToString(FormatDecimals)
            End If

            '5-Get total point value From Date to date
            Dim dtTotalPointData = SalesReportUI.dtAllPointValueData(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, "", CompanyIncludeTax, SalePriceType)

            If dtTotalPointData.Rows.Count > 0 Then
                lblPointValue.Text = Val(lblPointValue.Text) + Val(dtTotalPointData.Rows(0).Item("PointValue").ToString).ToString(FormatDecimals)
            End If
            ' Any exception from the gift-card query is swallowed, so that branch adds nothing to
            ' lblGiftCard and the loop goes on.
            Try
                Dim dtGiftCardData As DataTable = SalesReportUI.TotalGiftCardData(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdPoints.SelectedValue)
                If dtGiftCardData.Rows.Count > 0 Then
                    lblGiftCard.Text = Val(lblGiftCard.Text) + Val(dtGiftCardData.Rows(0).Item("TotalGift_Value").ToString).ToString(FormatDecimals)
                End If
            Catch ex As Exception

            End Try
        Next
        ' The totals are stored in modGame after all branches are done. During the loop,
        ' GetInvoicesHaveDelivary is given modGame.DeliveryValue as it stood before this call.
        modGame.DeliveryValue = DeliveryValue
        modGame.DeliveryCost = DeliveryCost
        lblDeleveryValue.Text = DeliveryValue.ToString(FormatDecimals)
        lblDeleveryCost.Text = DeliveryCost.ToString(FormatDecimals)


    End Sub

End Class
