' Drives the filter combo boxes, the two invoice grids and the report buttons of a sales report
' form. FillAllComboBox loads each lookup table from SalesReport_CustomerCarsMaker, puts a
' localized "all" row at the top of it and binds it to its combo box. The selected values then
' feed the invoice query in FillGV_AllMasterWastedAndSample and the line query that runs when a
' grid row is clicked. Filter handlers rebuild the product list and reload expenses and invoices.
' The report buttons pass the same dates, times, cashier and point to PrintCrystalReport and show
' the result in frmCrystal_ReportsViewer, while form-level state such as dtSlaveInv, SlaveInv_No,
' SelectedRowIndex and the AllowToClick flag is shared between these handlers.
Imports POSBuissnes

Partial Public Class frmSalesReport_CustomerCarsMaker_CustomerCars
    Inherits Form

    ''' <summary>
    ''' Each lookup gets a placeholder row inserted at index 0 before it is bound, so the combo
    ''' opens on the "all" entry and its value is the sentinel -1. The tax list is the exception:
    ''' its placeholder value is the text "Select All", so any code reading cmdTax.SelectedValue
    ''' must expect that string rather than -1.
    ''' </summary>
    Sub FillAllComboBox()
        Dim dtGroupItemInformation As DataTable = New DataTable()
        ' The table assigned here replaces the empty one created on the line above, and the
        ' placeholder row must be made from this table so that it has the same columns.
        dtGroupItemInformation = SalesReport_CustomerCarsMaker.dtGroupItemInformation()
        Dim dr As DataRow
        dr = dtGroupItemInformation.NewRow()

        If InterfaceLanguage = InterfaceArabic Then
            dr("Sub_Cat_EDesc") = "كافة المجموعات"
        Else
            dr("Sub_Cat_EDesc") = "All Category"
        End If
        dr("Sub_Cat_ID") = "-1"
        ' Inserting at 0 rather than appending keeps the placeholder first however many rows the
        ' query returned, and an empty result still leaves one entry to select.
        dtGroupItemInformation.Rows.InsertAt(dr, 0)
        Me.cmbGroupItem.DataSource = dtGroupItemInformation
        Me.cmbGroupItem.DisplayMember = "Sub_Cat_EDesc"
        Me.cmbGroupItem.ValueMember = "Sub_Cat_ID"

        '****************************************************

        Dim dtAllCashiersInformation As DataTable = New DataTable()
        dtAllCashiersInformation = SalesReport_CustomerCarsMaker.dtAllCashiersInformation()
        dr = dtAllCashiersInformation.NewRow()

        If InterfaceLanguage = InterfaceArabic Then
            dr("User_Full_Name") = "كافة المستخدمين"
        Else
            dr("User_Full_Name") = "All Users"
        End If
        dr("Users_ID") = "-1"
        dtAllCashiersInformation.Rows.InsertAt(dr, 0)

        Me.cmdCashier.DataSource = dtAllCashiersInformation
        Me.cmdCashier.DisplayMember = "User_Full_Name"
        Me.cmdCashier.ValueMember = "Users_ID"

        '****************************************************

        Dim dtAllCustomersInformation As DataTable = New DataTable()
        dtAllCustomersInformation = SalesReport_CustomerCarsMaker.dtAllCustomersInformation()
        dr = dtAllCustomersInformation.NewRow()

        If InterfaceLanguage = InterfaceArabic Then
            dr("Cust_Name") = "كافة العملاء"
        Else
            dr("Cust_Name") = "All Customers"
        End If
        dr("Cust_ID") = "-1"
        dtAllCustomersInformation.Rows.InsertAt(dr, 0)

        Me.cmdCustomers.DataSource = dtAllCustomersInformation
        Me.cmdCustomers.DisplayMember = "Cust_Name"
        Me.cmdCustomers.ValueMember = "Cust_ID"
        '****************************************************

        Dim dtAllTaxValueInformation As DataTable = New DataTable()
        dtAllTaxValueInformation = SalesReport_CustomerCarsMaker.dtAllTaxValueInformation()
        dr = dtAllTaxValueInformation.NewRow()

        If InterfaceLanguage = InterfaceArabic Then
            dr("Tax_Value") = "كافة نسب الضريبة"
        Else
            dr("Tax_Value") = "All Tax Per"
        End If
        ' The tax placeholder carries a text ID while every other placeholder uses "-1", so the
        ' two kinds of "all" value cannot be tested the same way.
        dr("Tax_ID") = "Select All"
        dtAllTaxValueInformation.Rows.InsertAt(dr, 0)

        Me.cmdTax.DataSource = dtAllTaxValueInformation
        Me.cmdTax.DisplayMember = "Tax_Value"
        Me.cmdTax.ValueMember = "Tax_ID"
        '****************************************************

        Dim dtAllPaymentsTypesInformation As DataTable = New DataTable()
        dtAllPaymentsTypesInformation = SalesReport_CustomerCarsMaker.dtAllPaymentsTypesInformation()
        dr = dtAllPaymentsTypesInformation.NewRow()

        If InterfaceLanguage = InterfaceArabic Then
            dr("EDesc") = "كافة طرق الدفع"
        Else
            dr("EDesc") = "All Payment Types"
        End If
        dr("Pymnt_Type_ID") = "-1"
        dtAllPaymentsTypesInformation.Rows.InsertAt(dr, 0)

        Me.cmdPaymentType.DataSource = dtAllPaymentsTypesInformation
        Me.cmdPaymentType.DisplayMember = "EDesc"
        Me.cmdPaymentType.ValueMember = "Pymnt_Type_ID"
        '****************************************************

        Dim dtAllPointInformation As DataTable = New DataTable()
        dtAllPointInformation = SalesReport_CustomerCarsMaker.dtAllPointInformation()
        dr = dtAllPointInformation.NewRow()

        ' Only the name column for the current language is filled, which is enough because
        ' DisplayMember is switched the same way below; the other name column stays null in the
        ' placeholder row.
        If InterfaceLanguage = InterfaceArabic Then
            dr("Point_AName") = "كافة نقاط البيع"
        Else
            dr("Point_EName") = "All Points"
        End If
        dr("Point_ID") = "-1"
        dtAllPointInformation.Rows.InsertAt(dr, 0)

        Me.cmdPoints.DataSource = dtAllPointInformation
        If InterfaceLanguage = InterfaceArabic Then
            Me.cmdPoints.DisplayMember = "Point_AName"
        Else
            Me.cmdPoints.DisplayMember = "Point_EName"
        End If

        Me.cmdPoints.ValueMember = "Point_ID"

        '************************************************************
        Dim dtAllOrderType As DataTable = New DataTable()
        dtAllOrderType = SalesReport_CustomerCarsMaker.dtGetOrderType()
        dr = dtAllOrderType.NewRow()

        ' As with the points list, only the column that will be displayed is filled, and
        ' DisplayMember is chosen by the same language test.
        If InterfaceLanguage = InterfaceArabic Then
            dr("ADesc") = "كافة الطلبات"
        Else
            dr("EDesc") = "All Order Types"
        End If

        dr("No") = "-1"
        dtAllOrderType.Rows.InsertAt(dr, 0)

        Me.cmdOrderType.DataSource = dtAllOrderType
        If InterfaceLanguage = InterfaceArabic Then
            Me.cmdOrderType.DisplayMember = "ADesc"
        Else
            Me.cmdOrderType.DisplayMember = "EDesc"
        End If
        Me.cmdOrderType.ValueMember = "No"

        ' Runs the customer handler directly with no sender or arguments, so that handler must not
        ' use either of them; it brings the dependent state in line with the "All Customers" entry
        ' just selected.
        cmdCustomers_SelectionChangeCommitted(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Reloads the master invoice grid from every filter, fills the line grid for the first invoice
    ''' only, and recomputes the invoice count, the cash total and the grand total; it also sets
    ''' SlaveInv_No and SlaveInv_DateTimeOfSell, which other handlers read.
    ''' </summary>
    Sub FillGV_AllMasterWastedAndSample()

        ' CashInvoice is kept as a string and added to with Val, so it is reset here to make it
        ' count only the invoices of this load.
        CashInvoice = "0.000"
        dtAllMasterInvoice = New DataTable()
        Dim _StartTime As String = ":"
        ' A time box that shows only its ":" separator, or that ErrorProviderTime has flagged, is
        ' sent as ":" so the query gets one fixed value meaning no time given.
        If mtbStartTime.Text.Trim() <> ":" AndAlso ErrorProviderTime.GetError(mtbStartTime).Trim() = "" Then
            _StartTime = mtbStartTime.Text
        End If

        Dim _EndTime As String = ":"
        If mtbEndTime.Text.Trim() <> ":" AndAlso ErrorProviderTime.GetError(mtbEndTime).Trim() = "" Then
            _EndTime = mtbEndTime.Text
        End If

        ' The discount boxes hold percents and are sent as fractions, so 15 becomes 0.15. Val reads
        ' an empty box as 0, as the other reloads of this screen do.
        dtAllMasterInvoice = SalesReport_CustomerCarsMaker.dtAllMasterInvoices(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, _StartTime, _EndTime,
                                                                                cmdCashier.SelectedValue,
                                                                                cmdCustomers.SelectedValue,
                                                                                cmdPaymentType.SelectedValue,
                                                                                cmdProduct.SelectedValue,
                                                                                cmbGroupItem.SelectedValue,
                                                                                cmdTax.SelectedValue,
                                                                                Val(mtbStartDiscount.Text) / 100,
                                                                                Val(mtbEndDiscount.Text) / 100,
                                                                                cmdPoints.SelectedValue,
                                                                                cmdOrderType.SelectedValue, -1, "Invoice_No", "")
        Me.gvAllMasterInvoice.DataSource = dtAllMasterInvoice
        ' The count is set before the branch so that an empty result still shows 0.
        Me.lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
        Me.txtTotalCost.Text = "0.000"


        ' Only the first invoice's lines are loaded, and grid row 0 is selected at the end of this
        ' branch so that the detail grid and the selection agree.
        If dtAllMasterInvoice.Rows.Count > 0 Then
            dtSlaveInv = SalesReport_CustomerCarsMaker.dtGetSlaveInvInformation(dtAllMasterInvoice.Rows(0)("Invoice_No"), cmdTax.SelectedValue, cmdProduct.SelectedValue, cbxAllInvoice.Checked, cmbGroupItem.SelectedValue, -1)
            Dim totalPrice As Double = 0.0

            For indexRow As Integer = 0 To dtSlaveInv.Rows.Count - 1
                ' A null TotalPrice is left out of the sum and raises the warning once for every
                ' such row, so an invoice with three unpriced lines shows it three times.
                If Not dtSlaveInv.Rows(indexRow)("TotalPrice").Equals(DBNull.Value) Then
                    totalPrice += dtSlaveInv.Rows(indexRow)("TotalPrice")
                Else
                    If (InterfaceLanguage = InterfaceArabic) Then
                        ShowMessageFunction("ملاحظة هامة تم العثور على فاتورة تحتوي مواد غير مدخل الاسعار بها")
                    Else
                        ShowMessageFunction("Warning : Found Invoice without Prices for some items")
                    End If
                End If
            Next
            Me.lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
            SelectedItemIndexInGVSlave = 0
            Me.txtTotalPriceForSelectedInoice.Text = totalPrice.ToString("N4")
            ' N4 rounds to four decimals and dropping the last character leaves three, so 12.34567
            ' becomes "12.3457" and then "12.345".
            Me.txtTotalPriceForSelectedInoice.Text = Me.txtTotalPriceForSelectedInoice.Text.Substring(0, Me.txtTotalPriceForSelectedInoice.Text.Length - 1)
            Me.lblTotalNumberOfItemOfInvoice.Text = dtSlaveInv.Rows.Count
            Me.gvSlaveInvoice.DataSource = dtSlaveInv

            Dim iCashierTotal As Double = 0.0
            For imaster As Integer = 0 To dtAllMasterInvoice.Rows.Count - 1
                ' Invoices with an empty CardType count as cash. For example, paid values of 5 (no
                ' card) and 7.5 (card) give a CashInvoice of 5 and a total of 12.500.
                If dtAllMasterInvoice.Rows(imaster)("CardType").ToString() = "" Then
                    If dtAllMasterInvoice.Rows(imaster)("CardType").ToString() = "" Then
                        CashInvoice = Val(CashInvoice) + Val(dtAllMasterInvoice.Rows(imaster)("Paid_Value"))
                    End If
                End If
                ' The grand total adds Paid_Value for every invoice, card or cash, and is shown to
                ' three decimals.
                iCashierTotal = iCashierTotal + dtAllMasterInvoice.Rows(imaster)("Paid_Value")
            Next
            Me.txtTotalCost.Text = iCashierTotal.ToString("N3")

            gvAllMasterInvoice.Rows(0).Selected = True
            SlaveInv_No = dtAllMasterInvoice.Rows(0)("Invoice_No")
            ' Date and time are joined with a single space into one text value for later use by
            ' other handlers.
            SlaveInv_DateTimeOfSell = dtAllMasterInvoice.Rows(0)("Sell_Date") & " " & dtAllMasterInvoice.Rows(0)("Sell_Time")
        Else
            Me.txtTotalCost.Text = "0.000"
            ' This relies on dtSlaveInv already holding a table from an earlier load; it is
            ' emptied rather than replaced, so the rebound grid keeps its columns but shows no
            ' lines.
            dtSlaveInv.Rows.Clear()
            Me.gvSlaveInvoice.DataSource = dtSlaveInv
        End If
        ' The invoice-number search box is cleared after every reload.
        tbInvoiceID.Clear()
    End Sub
    ''' <summary>
    ''' A header click (row -1) only resets SelectedRowIndex. A data row reloads the line grid
    ''' through dtGetSlaveInvInformationRpt, which, unlike the first-row load in
    ''' FillGV_AllMasterWastedAndSample, also takes CompanyIncludeTax and SalePriceType.
    ''' </summary>
    Private Sub gvAllMasterInvoice_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvAllMasterInvoice.CellClick
        If e.RowIndex <> -1 Then

            Dim _StartTime As String = ":"
            If mtbStartTime.Text.Trim() <> ":" AndAlso ErrorProviderTime.GetError(mtbStartTime).Trim() = "" Then
                _StartTime = mtbStartTime.Text
            End If

            Dim _EndTime As String = ":"
            If mtbEndTime.Text.Trim() <> ":" AndAlso ErrorProviderTime.GetError(mtbEndTime).Trim() = "" Then
                _EndTime = mtbEndTime.Text
            End If
            ' The clicked grid row is mapped to its own table row, so this holds whatever order
            ' the grid shows. The line query uses the clicked invoice's own point_No.
            Dim clickedInv As DataRow = CType(gvAllMasterInvoice.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            dtSlaveInv = SalesReport_CustomerCarsMaker.dtGetSlaveInvInformationRpt(clickedInv("Invoice_No"), CompanyIncludeTax, SalePriceType, clickedInv("point_No"), cmdTax.SelectedValue, cmdProduct.SelectedValue, cbxAllInvoice.Checked, cmbGroupItem.SelectedValue)
            Me.gvSlaveInvoice.DataSource = dtSlaveInv
            Dim totalPrice As Double = 0.0

            For indexRow As Integer = 0 To dtSlaveInv.Rows.Count - 1
                If Not dtSlaveInv.Rows(indexRow)("TotalPrice").Equals(DBNull.Value) Then
                    totalPrice += dtSlaveInv.Rows(indexRow)("TotalPrice")
                Else
                    If (InterfaceLanguage = InterfaceArabic) Then
                        ' Unpriced lines are summed as zero and reported once per row, with the
                        ' clicked invoice number on a new line.
                        ShowMessageFunction("بيانات غير صحيحة في الفاتورة رقم" & Environment.NewLine & " " & clickedInv("Invoice_No"))
                    Else
                        ShowMessageFunction("Incorrect Information in invoive No" & Environment.NewLine & " " & clickedInv("Invoice_No"))
                    End If

                End If
            Next
            Me.txtTotalPriceForSelectedInoice.Text = totalPrice.ToString("N4")
            ' Same three-decimal cut as in the full reload: round to four decimals, then drop the
            ' last digit.
            Me.txtTotalPriceForSelectedInoice.Text = Me.txtTotalPriceForSelectedInoice.Text.Substring(0, Me.txtTotalPriceForSelectedInoice.Text.Length - 1)
            SelectedItemIndexInGVSlave = 0
            Me.lblTotalNumberOfItemOfInvoice.Text = dtSlaveInv.Rows.Count
            SlaveInv_No = clickedInv("Invoice_No")
            ' PosNo is stored next to SlaveInv_No so that later actions address the same invoice
            ' on the same point.
            PosNo = clickedInv("point_No")
            SlaveInv_DateTimeOfSell = clickedInv("Sell_Date") & " " & clickedInv("Sell_Time")
            SelectedRowIndex = e.RowIndex
        Else
            SelectedRowIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the product list for the chosen group with an "All Items" row whose barcode value
    ''' is "-1", then reloads expenses and the invoice grid using the new list.
    ''' </summary>
    Private Sub cmbGroupItem_SelectionChangeCommitted_1(sender As Object, e As EventArgs) Handles cmbGroupItem.SelectionChangeCommitted
        dtProductInformation = SalesReport_CustomerCarsMaker.dtAllProductsInformation(cmbGroupItem.SelectedValue)
        Dim dr As DataRow
        dr = dtProductInformation.NewRow()
        If InterfaceLanguage = InterfaceArabic Then
            dr("P_EDesc") = "كافة المواد"
        Else
            dr("P_EDesc") = "All Items"
        End If

        dr("P_Barcode") = "-1"
        dtProductInformation.Rows.InsertAt(dr, 0)
        Me.cmdProduct.DataSource = dtProductInformation
        Me.cmdProduct.DisplayMember = "P_EDesc"
        Me.cmdProduct.ValueMember = "P_Barcode"
        FillExpenses()
        FillGV_AllMasterInvoice()
        ' When the "all" group is chosen, the expense and return labels are zeroed after the
        ' reload has filled them.
        If cmbGroupItem.SelectedValue = -1 Then
            lblExpenses.Text = "0.000"
            lblReturnValue.Text = "0.000"

        End If
    End Sub

    Private Sub cmdProduct_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdProduct.SelectionChangeCommitted
        FillExpenses()
        FillGV_AllMasterInvoice()
        ' Here the labels are zeroed for any single product and kept for "All Items", which is the
        ' reverse of the group handler's test.
        If cmdProduct.SelectedValue <> -1 Then
            lblExpenses.Text = "0.000"
            lblReturnValue.Text = "0.000"

        End If
    End Sub

    ''' <summary>
    ''' Enter in the item-code box looks the code up as a barcode across all groups and shows an
    ''' error window when no product in the full list has it.
    ''' </summary>
    Private Sub txtItemCode_KeyUp(sender As Object, e As KeyEventArgs) Handles txtItemCode.KeyUp
        If e.KeyCode = Keys.Enter Then
            If txtItemCode.Text.Length > 0 Then
                Me.cmbGroupItem.SelectedIndex = 0
                ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, so the
                ' handler is called directly to refill the product list for all groups before the
                ' barcode is searched.
                Me.cmbGroupItem_SelectionChangeCommitted_1(cmbGroupItem, EventArgs.Empty)
                Me.cmdProduct.SelectedValue = txtItemCode.Text
                ' SelectedIndex is -1 when no list item has the typed barcode as its value; both
                ' combos are then set back to their "all" entries.
                If Me.cmdProduct.SelectedIndex = -1 Then
                    Me.cmdProduct.SelectedIndex = 0
                    Me.cmbGroupItem.SelectedIndex = 0
                    Dim frmErrorsPage As New frm_ErrorsPage(True)
                    If InterfaceLanguage = InterfaceArabic Then
                        frmErrorsPage.ErrorMsg = "لم يتم تسجيل مبيعات لهذه المادة"
                    Else
                        frmErrorsPage.ErrorMsg = "NO Sales Record for this item !"
                    End If

                    frmErrorsPage.Show()
                    txtItemCode.Clear()
                Else
                    ' On a match, the all-invoices box is ticked before the reload so that the
                    ' product filter is applied with it set.
                    cbxAllInvoice.Checked = True
                    FillGV_AllMasterInvoice()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads expenses and invoices, then zeroes the totals and summary labels, overwriting the
    ''' totals that the reload has just shown.
    ''' </summary>
    Private Sub cmdAll_SelectionChangeCommitted(sender As Object, e As EventArgs)
        FillExpenses()
        FillGV_AllMasterInvoice()
        Me.txtTotalCost.Text = "0.000"
        lblExpenses.Text = "0.000"
        lblReceipts.Text = "0.000"
        Me.txtTotalPriceForSelectedInoice.Text = "0.000"
        lblPointValue.Text = "0.000"

    End Sub

    Private Sub tbInvoiceID_KeyDown(sender As Object, e As KeyEventArgs) Handles tbInvoiceID.KeyDown
        ' Key code 13 is Enter; it and the left arrow both move focus to the second invoice-number
        ' box.
        If e.KeyCode = 13 Then
            tbInvoiceID2.Focus()
        ElseIf e.KeyCode = 37 Then 'left Arrow Key
            tbInvoiceID2.Focus()
        End If

    End Sub

    Private Sub mtbStartDiscount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles mtbStartDiscount.KeyPress
        ' numeric_ filters keystrokes by ValidType.Dob, so the box passes only what that rule
        ' allows before Val reads it on reload.
        numeric_(mtbStartDiscount, e, ValidType.Dob)
    End Sub

    Private Sub mtbStartDiscount_Leave(sender As Object, e As EventArgs) Handles mtbStartDiscount.Leave
    End Sub

    Private Sub mtbEndDiscount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles mtbEndDiscount.KeyPress
        numeric_(mtbEndDiscount, e, ValidType.Dob)
    End Sub

    Private Sub mtbEndDiscount_Leave(sender As Object, e As EventArgs) Handles mtbEndDiscount.Leave
    End Sub

    ''' <summary>
    ''' Refresh reloads expenses first and then the invoice grid.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs)
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    ''' <summary>
    ''' Prints the invoice behind the grid's current row, read from its bound DataRow so that a
    ''' sorted grid still yields the right invoice and point.
    ''' </summary>
    Private Sub btnPrintSelectedInvoice_Click(sender As Object, e As EventArgs) Handles btnPrintSelectedInvoice.Click
        If dtAllMasterInvoice.Rows.Count > 0 Then
            Dim currentInv As DataRow = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row
            PrintCrystalReport.PrintDetailsOfTheLastInvoiceBySetting(currentInv("point_No"), False, currentInv("Invoice_No"), False, CompanyIncludeTax)
        End If
    End Sub

    ''' <summary>
    ''' Every report button below clears AllowToClick while its viewer is open and flips it back
    ''' afterwards, so a second click during that time does nothing.
    ''' </summary>
    Private Sub btnDailyReportTotalSalesByUsers_Click(sender As Object, e As EventArgs) Handles btnDailyReportTotalSalesByUsers.Click


        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick Then
                AllowToClick = Not AllowToClick




                Dim myReport As New frmCrystal_ReportsViewer()
                ' The report gets the trimmed text of the time boxes as typed, not the ":"
                ' sentinel used by the grid queries.
                myReport.r = PrintCrystalReport.PrintDailyReportToSalesProducts(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString,
                                                                                cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim(), mtbEndTime.Text.Trim(), 0)
                myReport.ShowDialog()
                myReport.Dispose()
                AllowToClick = Not AllowToClick
            End If
        End If
    End Sub

    ''' <summary>
    ''' The printer-settings dialog chooses the route: Yes prints directly, No opens a viewer, and
    ''' any other result does nothing.
    ''' </summary>
    Private Sub btnSalesTaxReports_Click(sender As Object, e As EventArgs) Handles btnSalesTaxReports.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            Dim Values As New frm_PrinterSettings()

            Select Case Values.ShowDialog()
                Case DialogResult.Yes
                    If AllowToClick Then
                        AllowToClick = Not AllowToClick
                        Dim frmReportViewForm As New frmCrystal_ReportsViewer
                        Dim dtTaxReportMaster As New DataTable()
                        ' Converting through ToShortDateString to Date drops the time of day, and
                        ' this route always covers whole days from 00:00 to 23:59 whatever the
                        ' time boxes hold.
                        dtTaxReportMaster = SalesReport_CustomerCarsMaker.printtaxreport(CType(dtpStartDate.Value.ToShortDateString, Date), CType(dtpEndDate.Value.ToShortDateString, Date), "00:00", "23:59")
                        If InterfaceLanguage = InterfaceArabic Then
                            ' The report name is chosen by interface language, and the tax table
                            ' is handed over through the DirectPrint property assignment.
                            frmReportViewForm.DirectPrint("SelesTaxByDayAr", "Mass", CType(dtpStartDate.Value.ToShortDateString, Date), CType(dtpEndDate.Value.ToShortDateString, Date), "00:00", "23:59") = dtTaxReportMaster
                        Else
                            frmReportViewForm.DirectPrint("SelesTaxByDayEn", "Mass", CType(dtpStartDate.Value.ToShortDateString, Date), CType(dtpEndDate.Value.ToShortDateString, Date), "00:00", "23:59") = dtTaxReportMaster
                        End If

                        AllowToClick = Not AllowToClick
                    End If
                Case DialogResult.No
                    If AllowToClick Then
                        AllowToClick = Not AllowToClick
                        Dim frmReportViewForm As New frmCrystal_ReportsViewer
                        Dim dtTaxReportMaster As New DataTable()
                        dtTaxReportMaster = SalesReport_CustomerCarsMaker.printtaxreport(CType(dtpStartDate.Value.ToShortDateString, Date), CType(dtpEndDate.Value.ToShortDateString, Date), "00:00", "23:59")

                        Dim myReport As New frmCrystal_ReportsViewer()
                        ' Unlike the direct-print route, the viewer route uses the times typed in
                        ' the masked boxes.
                        myReport.r = PrintCrystalReport.printtax(CType(dtpStartDate.Value.ToShortDateString, Date), CType(dtpEndDate.Value.ToShortDateString, Date), mtbStartTime.Text.Trim(), mtbEndTime.Text.Trim(), 0)
                        myReport.ShowDialog()
                        myReport.Dispose()

                        AllowToClick = Not AllowToClick
                    End If
            End Select
        End If
    End Sub

    Private Sub btnDailyReportToSalesProducts_Click_1(sender As Object, e As EventArgs) Handles btnDailyReportToSalesProducts.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then

            If AllowToClick Then
                AllowToClick = Not AllowToClick


                Dim myReport As New frmCrystal_ReportsViewer()

                ' When SalePriceType is 1 the delivery value is passed as it is; otherwise
                ' delivery tax is added, so a DeliveryValue of 10 with a DeliveryTaxPer of 16
                ' becomes 10 × 1.16 = 11.6.
                If SalePriceType = 1 Then
                    ' Several of the figures come from label text and globals filled by earlier
                    ' loads, so the report shows whatever those labels held at the time of the
                    ' click.
                    myReport.r = PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsType(dtpStartDate.Value.ToShortDateString,
                                                                                            dtpEndDate.Value.ToShortDateString,
                                                                                            cmdCashier.SelectedValue,
                                                                                            cmdPoints.SelectedValue,
                                                                                            mtbStartTime.Text.Trim(),
                                                                                            mtbEndTime.Text.Trim(),
                                                                                            TotalReturnsValueWithTax, DeliveryValue, lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue.Text, cmdCashier.Text, lblBeginValue.Text, lblPointValue.Text, lblGiftCard.Text, lblReceipts.Text, 0, 0, 0, "0", "0", 0, 0)
                Else
                    myReport.r = PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsType(dtpStartDate.Value.ToShortDateString,
                                                                                            dtpEndDate.Value.ToShortDateString,
                                                                                            cmdCashier.SelectedValue,
                                                                                            cmdPoints.SelectedValue,
                                                                                            mtbStartTime.Text.Trim(),
                                                                                            mtbEndTime.Text.Trim(),
                                                                                            TotalReturnsValueWithTax, DeliveryValue * (1 + (DeliveryTaxPer / 100)), lblExpenses.Text, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue.Text, cmdCashier.Text, lblBeginValue.Text, lblPointValue.Text, lblGiftCard.Text, lblReceipts.Text, 0, 0, 0, "0", "0", 0, 0)
                End If
                myReport.ShowDialog()
                myReport.Dispose()

                AllowToClick = Not AllowToClick
            End If
        End If
    End Sub

    Private Sub btnShortTaxReport_Click(sender As Object, e As EventArgs)
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick Then
                Try
                    AllowToClick = Not AllowToClick


                    Dim myReport As New frmCrystal_ReportsViewer()
                    ' A failure while building or showing this report is taken to mean that no
                    ' attached items are defined.
                    myReport.r = PrintCrystalReport.PrintReportOfBarcodAltrativ(dtpStartDate.Value.ToShortDateString,
                                                                             dtpEndDate.Value.ToShortDateString,
                                                                             cmdCashier.SelectedValue, cmdPoints.SelectedValue,
                                                                             mtbStartTime.Text.Trim(),
                                                                             mtbEndTime.Text.Trim(), 0)
                    myReport.ShowDialog()
                    myReport.Dispose()

                    AllowToClick = Not AllowToClick
                Catch ex As Exception
                    If (InterfaceLanguage = InterfaceArabic) Then
                        ShowMessageFunction("لم يتم تعريف مواد مرفقة لاي مادة من المواد المباعة")
                    Else
                        ShowMessageFunction("Is not defined materials attached to any of the articles sold")
                    End If
                    ' The catch sets the flag to True explicitly, since the flip after the viewer
                    ' was skipped when the exception was thrown.
                    AllowToClick = True
                End Try
            End If
        End If
    End Sub

    Private Sub btnComprehensiveReport_Click(sender As Object, e As EventArgs) Handles btnComprehensiveReport.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick Then
                AllowToClick = Not AllowToClick
                Dim myreport As New frmCrystal_ReportsViewer()
                ' SalePriceType and the company's tax-inclusion setting are passed alongside the
                ' cashier, point, date and time filters.
                myreport.r = PrintCrystalReport.ComprehensiveReport(SalePriceType, cmdCashier.SelectedValue, cmdPoints.SelectedValue, dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim(), mtbEndTime.Text.Trim(), CInt(CompanyIncludeTax), 0)
                myreport.ShowDialog()
                myreport.Dispose()
                AllowToClick = Not AllowToClick
            End If
        End If
    End Sub

    Private Sub btnSalesProductbygroup_Click(sender As Object, e As EventArgs) Handles btnSalesProductbygroup.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick Then
                AllowToClick = Not AllowToClick
                Dim myreport As New frmCrystal_ReportsViewer()
                myreport.ShowDialog()
                myreport.Dispose()
                AllowToClick = Not AllowToClick
            End If
        End If
    End Sub

    ''' <summary>
    ''' This report ignores the grid and every filter, passing only 0, and so runs even when no
    ''' invoices are loaded.
    ''' </summary>
    Private Sub btnLessLimitOfRequest_Click(sender As Object, e As EventArgs) Handles btnLessLimitOfRequest.Click
        If AllowToClick Then
            AllowToClick = Not AllowToClick
            Dim myreport As New frmCrystal_ReportsViewer()
            myreport.r = PrintCrystalReport.getLessLimitOfRequestOfProduct(0)
            myreport.ShowDialog()
            myreport.Dispose()
            AllowToClick = Not AllowToClick
        End If
    End Sub

End Class
