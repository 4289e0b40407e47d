' Builds the figures shown on the sales report form's expenses, staff-meals and return-products
' areas, and opens two Crystal report viewers. Each routine reads the form's filter controls (date
' pickers, combos, masked time boxes) and passes them to business-layer queries. It then writes
' the first result row into labels or binds the tables to grids. Some state is shared across
' routines: AllowToClick blocks a second click while a report builds; FillExpenses overwrites
' modGame.DeliveryValue and DeliveryCost; the staff-meal master and detail routines share
' dtSlaveStaff; the return-products loop assigns the Branch* fields before each query.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.SqlClient
Imports POSDataAccess
Imports POSBuissnes
Imports System.Linq
Imports System.Runtime.InteropServices

Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the summary queries one after another and writes each total into its label. Every query
    ''' takes the same date range and point and cashier filters, and only the first row of each
    ''' result is read. The order matters: the delivery query takes lblExpenses.Text and the old
    ''' modGame.DeliveryValue, so it must run after the expenses step and before those values are
    ''' overwritten.
    ''' </summary>
    Private Sub FillExpenses()

        Try
            ' These labels start from the FormatDecimals text, so a query that returns no rows
            ' does not leave a figure from an earlier run.
            lblCashTotal.Text = FormatDecimals
            lblExpenses.Text = FormatDecimals
            lblReceipts.Text = FormatDecimals
            lblGiftTotalValue.Text = FormatDecimals
            lblPointValue.Text = FormatDecimals

            Dim DeliveryCost As Double
            Dim DeliveryValue As Double

            If CalDelCostWithSalesReport Then
                DeliveryCost = PrintCrystalReport.GetTheCostOfDelivery(1)
            Else
                DeliveryCost = 0
            End If
            If CalDelValWithSalesReport Then
                DeliveryValue = modGame.DeliveryValue
            Else
                DeliveryValue = 0
            End If
            Dim dt As New DataTable
            ' A step that fails skips every later one, and the Catch shows why, so the labels are
            ' not taken for the period's figures. (A combo with no selection gives CInt 0.)
            dt = Expense.GetAll_PointSalesByDate(dtpStartDate.Value.Date, dtpEndDate.Value.Date, CInt(cmdPoints.SelectedValue), CInt(cmdCashier.SelectedValue))
            ' A DBNull sum gives an empty string from ToString, and Val turns that into 0, so a
            ' period with no expenses shows 0 in the chosen format.
            If dt.Rows.Count > 0 Then
                lblExpenses.Text = Val(dt.Rows(0).Item("Exp_Value").ToString).ToString(FormatDecimals)
            End If

            '' To get receipt voucher from users that been deposited in this coming time 
            dt = ReceiptVoucher.ReturnTotalDepositeByDate(cmdCustomers.SelectedValue, dtpStartDate.Value, dtpEndDate.Value)
            If dt.Rows.Count > 0 Then
                lblReceipts.Text = Val(dt.Rows(0).Item("Value").ToString).ToString(FormatDecimals)
            Else
                lblReceipts.Text = FormatDecimals
            End If

            ' Begin values are filtered by point only; the cashier combo plays no part here.
            dt = BeginValue.GetBeginValueFromDateToDate(dtpStartDate.Value.Date, dtpEndDate.Value.Date, CInt(cmdPoints.SelectedValue))
            If dt.Rows.Count > 0 Then
                lblBeginValue.Text = Val(dt.Rows(0).Item("SumCashValue").ToString).ToString(FormatDecimals)
            Else
                lblBeginValue.Text = FormatDecimals
            End If

            Dim dtDelivary As New DataTable
            ' Receives modGame.DeliveryValue before the loop below replaces it, so it sees the
            ' total from the previous run, or whatever other code last set.
            dtDelivary = PrintCrystalReport.GetInvoicesHaveDelivary(dtpStartDate.Value.ToShortDateString(), dtpEndDate.Value.ToShortDateString(), cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValue, modGame.DeliveryValue, lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, cmdCashier.Text, InvBatchNo)

            Dim PTCost As Double = 0
            Dim PTPrice As Double = 0

            ' Adds up delivery value and cost over every returned invoice. Tax is added only when
            ' the company includes tax and SalePriceType is not 1. For example, DeliveryValue 100
            ' with DeliveryTax 15 adds 100 * (1 + 15/100) = 115. In the other cases the raw 100 is
            ' added. A DBNull in any of these columns makes CDbl throw, and control goes to the
            ' Catch.
            For indexDGV = 0 To dtDelivary.Rows.Count - 1
                If Not CompanyIncludeTax Then
                    PTPrice += CDbl(dtDelivary.Rows(indexDGV).Item("DeliveryValue"))
                    PTCost += CDbl(dtDelivary.Rows(indexDGV).Item("DeliveryCost"))
                Else
                    If SalePriceType = 1 Then
                        PTPrice += CDbl(dtDelivary.Rows(indexDGV).Item("DeliveryValue"))
                        PTCost += CDbl(dtDelivary.Rows(indexDGV).Item("DeliveryCost"))
                    Else
                        PTPrice += CDbl(dtDelivary.Rows(indexDGV).Item("DeliveryValue")) * (1 + (CDbl(dtDelivary.Rows(indexDGV).Item("DeliveryTax")) / 100))
                        PTCost += CDbl(dtDelivary.Rows(indexDGV).Item("DeliveryCost")) * (1 + (CDbl(dtDelivary.Rows(indexDGV).Item("DeliveryTax")) / 100))
                    End If
                End If
            Next
            ' Shared module values are replaced by this run's sums, so later code that reads
            ' modGame.DeliveryValue or DeliveryCost gets the filtered totals.
            modGame.DeliveryValue = PTPrice
            modGame.DeliveryCost = PTCost
            lblDeleveryValue.Text = PTPrice.ToString(FormatDecimals)
            lblDeleveryCost.Text = PTCost.ToString(FormatDecimals)

            ' ":" is what the empty time mask trims to. A time is used only when one was typed and
            ' ErrorProviderTime holds no error for that box; otherwise ":" is passed on. The
            ' return-product time boxes are used here, not the main report's boxes.
            Dim StartTimeRet As String = ":"
            If Me.mtStartTimeReturnProduct.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(Me.mtStartTimeReturnProduct).Trim = "" Then StartTimeRet = Me.mtStartTimeReturnProduct.Text
            Dim EndTimeRet As String = ":"
            If Me.mtEndTimeReturnProduct.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(Me.mtEndTimeReturnProduct).Trim = "" Then EndTimeRet = Me.mtEndTimeReturnProduct.Text
            Dim dtCostSalesAndTotalGiftPaymentData As New DataTable
            ' The discount boxes are entered as percentages and sent as fractions: "10" becomes
            ' 0.1, and an empty box gives Val 0.
            dtCostSalesAndTotalGiftPaymentData = SalesReportUI.dtAllCostAndTotalGiftPaymentData(dtpStartDate.Value.ToShortDateString(),
                                                                            dtpEndDate.Value.ToShortDateString(),
                                                                            StartTimeRet, EndTimeRet,
                                                                           Me.cmdCashier.SelectedValue,
                                                                           Me.cmdCustomers.SelectedValue,
                                                                           Me.cmdPaymentType.SelectedValue,
                                                                            Me.cmdProduct.SelectedValue,
                                                                            cmbGroupItem.SelectedValue,
                                                                            Me.cmdTax.SelectedValue,
                                                                            Val(mtbStartDiscount.Text) / 100,
                                                                            Val(mtbEndDiscount.Text) / 100,
                                                                            cmdPoints.SelectedValue,
                                                                            cmdOrderType.SelectedValue, "", CompanyIncludeTax, SalePriceType)
            If dtCostSalesAndTotalGiftPaymentData.Rows.Count > 0 Then
                lblGiftTotalValue.Text = Val(dtCostSalesAndTotalGiftPaymentData.Rows(0).Item("TotalPrice").ToString).ToString(FormatDecimals)
            End If
            Dim dt_PointValue As New DataTable

            ' Point value is queried only when no item group is chosen (-1). With a group
            ' selected, the label is set to 0.
            If cmbGroupItem.SelectedValue = -1 Then
                dt_PointValue = SalesReportUI.dtAllPointValueData(dtpStartDate.Value.ToShortDateString(), dtpEndDate.Value.ToShortDateString(),
                                                   StartTimeRet, EndTimeRet,
                                                   cmdCashier.SelectedValue,
                                                   cmdCustomers.SelectedValue,
                                                   cmdPaymentType.SelectedValue,
                                                   cmdProduct.SelectedValue,
                                                   cmbGroupItem.SelectedValue,
                                                   cmdTax.SelectedValue,
                                                      Val(mtbStartDiscount.Text) / 100,
                                                Val(mtbEndDiscount.Text) / 100,
                                                cmdPoints.SelectedValue, cmdOrderType.SelectedValue, "", CompanyIncludeTax, SalePriceType)
                If dt_PointValue.Rows.Count > 0 Then
                    lblPointValue.Text = Val(dt_PointValue.Rows(0).Item("PointValue").ToString).ToString(FormatDecimals)
                End If
            Else
                lblPointValue.Text = 0
            End If

            ' Returned point value is taken off the label's current text. The text is converted to
            ' a number implicitly, so 50.00 minus a return of 12.5 leaves the unformatted text
            ' 37.5. This step also runs when a group is selected, giving 0 minus the return.
            dtreturn1 = SalesReportUI.ReturndtAllPointValueData(dtpStartDate.Value.ToShortDateString(), dtpEndDate.Value.ToShortDateString(),
                                                   StartTimeRet, EndTimeRet,
                                                   cmdCashier.SelectedValue,
                                                   cmdCustomers.SelectedValue,
                                                   cmdPaymentType.SelectedValue,
                                                   cmdProduct.SelectedValue,
                                                   cmbGroupItem.SelectedValue,
                                                   cmdTax.SelectedValue,
                                                      Val(mtbStartDiscount.Text) / 100,
                                                Val(mtbEndDiscount.Text) / 100,
                                                cmdPoints.SelectedValue, cmdOrderType.SelectedValue, "", CompanyIncludeTax, SalePriceType)
            If dtreturn1.Rows.Count > 0 Then
                ' The inner ToString(FormatDecimals) then CDbl rounds the return to the display
                ' precision before the subtraction.
                lblPointValue.Text = lblPointValue.Text - CDbl(Val(dtreturn1.Rows(0).Item("ReturnPointValue").ToString).ToString(FormatDecimals))
            End If

            Dim dt_GiftCard As DataTable
            ' lblGiftCard is not among the labels reset at the start, so when no row returns it
            ' keeps its earlier text.
            dt_GiftCard = SalesReportUI.TotalGiftCardData(dtpStartDate.Value.ToShortDateString(), dtpEndDate.Value.ToShortDateString(),
                                                  StartTimeRet, EndTimeRet,
                                                  cmdCashier.SelectedValue,
                                             cmdCustomers.SelectedValue,
                                                    cmdPaymentType.SelectedValue, cmdPoints.SelectedValue)
            If dt_GiftCard.Rows.Count > 0 Then
                lblGiftCard.Text = Val(dt_GiftCard.Rows(0).Item("TotalGift_Value").ToString).ToString(FormatDecimals)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Runs only when the master invoice grid has rows. AllowToClick is cleared while the modal
    ''' viewer is open and flipped back after it is disposed, so a second click during report
    ''' building does nothing.
    ''' </summary>
    Private Sub btnComprehensiveReport_Click(sender As Object, e As EventArgs) Handles btn_ComprehensiveReport.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick Then
                AllowToClick = Not AllowToClick
                Dim Report As New frmCrystal_ReportsViewer
                Report.r = PrintCrystalReport.ComprehensiveReport(SalePriceType, cmdCashier.SelectedValue, cmdPoints.SelectedValue, dtpStartDate.Value.ToShortDateString(), dtpEndDate.Value.ToShortDateString(), mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, CInt(CompanyIncludeTax), -1)
                Report.ShowDialog()
                Report.Dispose()
                AllowToClick = Not AllowToClick
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the wasted-and-sample report from the separate WS filter controls and their own time
    ''' boxes, using the same ":" rule as FillExpenses. The flag is flipped back before the report
    ''' is built and then set True after the viewer is disposed.
    ''' </summary>
    Private Sub btnPrintReport_Click(sender As Object, e As EventArgs) Handles btn_EtlafPrintReport.Click
        If gvAllMasterInvoiceWS.Rows.Count > 0 Then
            If AllowToClick Then
                AllowToClick = Not AllowToClick
                Dim StartTimeRet As String = ":"
                If Me.mtbStartTimeWS.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(Me.mtbStartTimeWS).Trim = "" Then StartTimeRet = Me.mtbStartTimeWS.Text
                Dim EndTimeRet As String = ":"
                If Me.mtbEndTimeWS.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(Me.mtbEndTimeWS).Trim = "" Then EndTimeRet = Me.mtbEndTimeWS.Text
                AllowToClick = Not AllowToClick
                Dim Report As New frmCrystal_ReportsViewer
                Report.r = PrintCrystalReport.PrintAllMasterWastedAndSampleInformationReport(Me.dtpStartDateWS.Value.ToShortDateString, Me.dtpEndDateWS.Value.ToShortDateString, StartTimeRet, EndTimeRet, Me.cmdCashierWS.SelectedValue, Me.cmdProductWS.SelectedValue, Me.cmbGroupItemWS.SelectedValue, Me.cmdTaxWS.SelectedValue, Me.cmdPointsWS.SelectedValue, Me.cmdOrderTypeWS.SelectedValue, Me.cmdCashierWS.Text)
                Report.ShowDialog()
                Report.Dispose()
                AllowToClick = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the staff-meal invoices for the chosen dates, point and user, then loads the detail
    ''' lines for one of them. Detail rows are cleared first, so an empty master result does not
    ''' leave the previous invoice's lines in dtSlaveStaff.
    ''' </summary>
    Private Sub FilldataMasterStaffMeals()
        dtSlaveStaff.Rows.Clear()
        dtMasterStaff = POSBuissnes.SalesReportMaker.dtAllMasterStaffMeals(Me.dtpStartStaffMeals.Value.ToShortDateString, Me.dtpEndStaffMeals.Value.ToShortDateString, Me.cmdPointStaffMeals.SelectedValue, Me.cmdUserStaffMeals.SelectedValue)
        gvMasterStaffMeals.DataSource = dtMasterStaff
        If dtMasterStaff.Rows.Count > 0 Then
            ' With no current grid row, the first invoice's details are loaded. Otherwise the grid
            ' row index is used as the row index into dtMasterStaff.
            If IsNothing(gvMasterStaffMeals.CurrentRow) Then
                Me.FilldataSlaveStaffMeals(dtMasterStaff.Rows(0).Item("Master_No"), dtMasterStaff.Rows(0).Item("UserID"))
            Else
                Me.FilldataSlaveStaffMeals(dtMasterStaff.Rows(gvMasterStaffMeals.CurrentRow.Index).Item("Master_No"), dtMasterStaff.Rows(gvMasterStaffMeals.CurrentRow.Index).Item("UserID"))
            End If
        End If
        If dtMasterStaff.Rows.Count > 0 Then
            ' The total shown is the number of master invoices, not a quantity.
            Me.lblTotalStaffMeals.Text = dtMasterStaff.Rows.Count
        Else
            Me.lblTotalStaffMeals.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' FirstTime stops the reload while the form is still being set up. After the reload, the item
    ''' and category labels are recomputed from whatever dtSlaveStaff now holds, and the invoice
    ''' detail table is emptied.
    ''' </summary>
    Private Sub dtpEndStaffMeals_ValueChanged(sender As Object, e As EventArgs) Handles dtpEndStaffMeals.ValueChanged
        If Not FirstTime Then
            Dim TotalQty As Double
            Me.FilldataMasterStaffMeals()
            If dtSlaveStaff.Rows.Count > 0 Then
                For index = 0 To dtSlaveStaff.Rows.Count - 1
                    TotalQty += dtSlaveStaff.Rows(index).Item("Qty")
                Next
                lblItemsStaffMeals.Text = TotalQty
                lblCategoriesStaffMelas.Text = dtSlaveStaff.Rows.Count
            Else
                lblCategoriesStaffMelas.Text = 0
                lblItemsStaffMeals.Text = 0
            End If
            dtSlaveInv.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' A click on the header row gives RowIndex -1 and is ignored. The keys are read from the bound
    ''' DataRowView, so the right invoice is found even if the grid order differs from the table.
    ''' Any exception is swallowed without a message.
    ''' </summary>
    Private Sub gvMasterStaffMeals_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvMasterStaffMeals.CellClick
        Try
            If e.RowIndex <> -1 Then
                Me.FilldataSlaveStaffMeals(DirectCast(gvMasterStaffMeals.CurrentRow.DataBoundItem, DataRowView).Row.Item("Master_No"), DirectCast(gvMasterStaffMeals.CurrentRow.DataBoundItem, DataRowView).Row.Item("UserID"))
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Loads and binds the lines of one staff-meal invoice. The items label gets the sum of Qty and
    ''' the categories label the line count: lines with Qty 2 and 3 show 5 items and 2 categories.
    ''' An empty result sets both to 0.
    ''' </summary>
    Private Sub FilldataSlaveStaffMeals(ByVal Master_No As Object, ByVal UserID As Object)
        Dim TotalQty As Double
        dtSlaveStaff = POSBuissnes.SalesReportMaker.dtAllSlaveStaffMeals2(Master_No, UserID)
        gvSlaveStaffMeals.DataSource = dtSlaveStaff
        If dtSlaveStaff.Rows.Count > 0 Then
            For index = 0 To dtSlaveStaff.Rows.Count - 1
                TotalQty += dtSlaveStaff.Rows(index).Item("Qty")
            Next
            lblItemsStaffMeals.Text = TotalQty
            lblCategoriesStaffMelas.Text = dtSlaveStaff.Rows.Count
        Else
            lblCategoriesStaffMelas.Text = 0
            lblItemsStaffMeals.Text = 0
        End If


    End Sub

    ''' <summary>
    ''' Queries return invoices from each store row in dtstore1 and combines them into one grid.
    ''' Before each query, the store's address, database name and password columns are passed
    ''' through Decrypt and assigned to the shared Branch* fields.
    ''' </summary>
    Private Sub FilldataMasterReturnProductsBranches()
        lblRetTotal.Text = FormatDecimals
        Dim StartTimeRet As String = ":"
        If Me.mtStartTimeReturnProduct.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(Me.mtStartTimeReturnProduct).Trim = "" Then StartTimeRet = mtStartTimeReturnProduct.Text
        Dim EndTimeRet As String = ":"
        If Me.mtEndTimeReturnProduct.Text.Trim <> ":" AndAlso ErrorProviderTime.GetError(Me.mtEndTimeReturnProduct).Trim = "" Then EndTimeRet = mtEndTimeReturnProduct.Text

        Dim dtResults As New DataTable
        For Index = 0 To dtstore1.Rows.Count - 1
            BranchIPAddress = Decrypt(dtstore1.Rows(Index).Item("IPAdress"))
            BranchDBName = Decrypt(dtstore1.Rows(Index).Item("DBName"))
            BranchPass = Decrypt(dtstore1.Rows(Index).Item("Pass"))
            ' The first store's result becomes dtResults, and later stores' results are merged
            ' into it. If dtstore1 has no rows, dtResults stays an empty table.
            If Index = 0 Then
                dtResults = POSBuissnes.SalesReportMaker.dtAllMasterReturnProducts1(Me.DatStartDateReturnProduct.Value.ToShortDateString, Me.DatEndDateReturnProduct.Value.ToShortDateString, Me.CombPointNameReturnProduct.SelectedValue, Me.CombCashierNameReturnProduct.SelectedValue, StartTimeRet, EndTimeRet, Me.cmbRetGroupItem.SelectedValue, Me.cmdReturnProduct.SelectedValue, CompanyIncludeTax, SalePriceType, cmdCustomers2.SelectedValue)
            Else
                dtMasterReturnProd = POSBuissnes.SalesReportMaker.dtAllMasterReturnProducts1(Me.DatStartDateReturnProduct.Value.ToShortDateString, Me.DatEndDateReturnProduct.Value.ToShortDateString, Me.CombPointNameReturnProduct.SelectedValue, Me.CombCashierNameReturnProduct.SelectedValue, StartTimeRet, EndTimeRet, Me.cmbRetGroupItem.SelectedValue, Me.cmdReturnProduct.SelectedValue, CompanyIncludeTax, SalePriceType, cmdCustomers2.SelectedValue)
                dtResults.Merge(dtMasterReturnProd)
            End If
        Next
        ' QR values are processed before binding, and rows are coloured by the Col_QRCode column
        ' after binding, so the colouring sees the bound rows.
        ProcessingQRColumnWithNullValueInDataTable(dtResults)
        dtMasterReturnProduct.DataSource = dtResults
        SetBackgroundRowContaineDataInvoiceTransferedToTax(dtMasterReturnProduct, "Col_QRCode")
        If dtResults.Rows.Count > 0 Then
            ' Branch* fields are set again from the first result row's IPAddress and DBName
            ' columns before its details are loaded, so after the loop they no longer hold the
            ' last store's values.
            BranchIPAddress = Decrypt(dtResults.Rows(0).Item("IPAddress"))
            BranchDBName = Decrypt(dtResults.Rows(0).Item("DBName"))
            If IsNothing(dtMasterReturnProduct.CurrentRow) Then
                Me.FilldataSlaveReturnProducts(dtResults.Rows(0).Item("Master_No"), dtResults.Rows(0).Item("point_No"))
            Else
                Me.FilldataSlaveReturnProducts(dtResults.Rows(dtMasterReturnProduct.CurrentRow.Index).Item("Master_No"), dtResults.Rows(dtMasterReturnProduct.CurrentRow.Index).Item("point_No"))
            End If
        Else
            ' With no return invoices, the detail area is loaded with keys 0 and 0.
            Me.FilldataSlaveReturnProducts(0, 0)
        End If
        If dtResults.Rows.Count > 0 Then
            Dim RetTotal As Double = Val(lblRetTotal.Text)
            For index = 0 To dtResults.Rows.Count - 1
                ' The total is kept as a number, adding each invoice, e.g. 0 + 25.5 + 10 shows
                ' 35.50.
                RetTotal += IIf(IsDBNull(dtResults.Rows(index).Item("TotalRetInv")), 0, dtResults.Rows(index).Item("TotalRetInv"))
                lblRetTotal.Text = RetTotal.ToString(FormatDecimals)
            Next
            Me.lblTotalReturnProducts.Text = dtResults.Rows.Count
            ' CurrentReturnInv is -1 when the first row's InvoiceNo is null or evaluates to 0;
            ' otherwise it holds that number. CurrentReturnMaster takes the first row's Master_No.
            If dtResults.Rows.Count = 0 Then
                CurrentReturnInv = -1
            ElseIf IsDBNull(dtResults.Rows(0).Item("InvoiceNo")) Then
                CurrentReturnInv = -1
            ElseIf Val(dtResults.Rows(0).Item("InvoiceNo")) = 0 Then
                CurrentReturnInv = -1
            Else
                CurrentReturnInv = dtResults.Rows(0).Item("InvoiceNo")
            End If
            CurrentReturnMaster = IIf(dtResults.Rows.Count = 0, -1, dtResults.Rows(0).Item("Master_No"))
        Else
            Me.lblTotalReturnProducts.Text = 0
        End If
    End Sub

End Class
