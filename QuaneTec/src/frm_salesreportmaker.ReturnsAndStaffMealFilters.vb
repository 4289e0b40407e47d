' Filter handlers and loaders for the report form's returned-products, staff-meals, sales and
' product tabs. Each filter change ends in a reload through SalesReportMaker. For returns,
' FilldataMasterReturnProducts fills the master grid and totals, then calls
' FilldataSlaveReturnProducts to fill the detail grid for one master row. The state shared across
' handlers is CurrentReturnInv and CurrentReturnMaster, which the print button reads, the dtSlave*
' tables, which the count labels are summed from, and the FirstTime and AllowToClick flags. Report
' buttons open a modal Crystal Reports viewer with the current filter values.
Imports POSBuissnes

Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    Private Sub FilldataMasterReturnProducts()

        ' The label's text is set to FormatDecimals here, and the total below is seeded by Val of
        ' that text.
        lblRetTotal.Text = FormatDecimals

        ' ":" is the text of a blank masked time box, and it is what is sent when no time filter
        ' applies.
        Dim StartTimeReturn As String = ":"

        ' A typed time is used only when the box is not blank and carries no error, so a time
        ' already flagged by the TypeValidationCompleted handlers counts as no filter.
        If (mtStartTimeReturnProduct.Text.Trim <> ":") AndAlso (ErrorProviderTime.GetError(mtStartTimeReturnProduct).Trim = "") Then
            StartTimeReturn = mtStartTimeReturnProduct.Text
        End If

        Dim EndTimeReturn As String = ":"
        If (mtEndTimeReturnProduct.Text.Trim <> ":") AndAlso (ErrorProviderTime.GetError(mtEndTimeReturnProduct).Trim = "") Then
            EndTimeReturn = mtEndTimeReturnProduct.Text
        End If
        ' Dates are sent as short date strings in the current culture, and the combo
        ' SelectedValues are passed as they are.
        dtMasterReturnProd = SalesReportMaker.dtAllMasterReturnProducts1(DatStartDateReturnProduct.Value.ToShortDateString, DatEndDateReturnProduct.Value.ToShortDateString, CombPointNameReturnProduct.SelectedValue,
                                                                        CombCashierNameReturnProduct.SelectedValue, StartTimeReturn, EndTimeReturn, cmbRetGroupItem.SelectedValue, cmdReturnProduct.SelectedValue,
                                                                        CompanyIncludeTax, SalePriceType, cmdCustomers2.SelectedValue)
        ' Null QR values are processed before the table is bound, so the grid is bound to the
        ' processed values. Row colouring follows the binding because it works on the grid's rows.
        ProcessingQRColumnWithNullValueInDataTable(dtMasterReturnProd)
        dtMasterReturnProduct.DataSource = dtMasterReturnProd
        SetBackgroundRowContaineDataInvoiceTransferedToTax(dtMasterReturnProduct, "Col_QRCode")
        ' With rows, the detail grid follows the current grid row or, if there is none, the first
        ' data row. With no rows, 0, 0 is passed so the detail grid is still reloaded.
        If dtMasterReturnProd.Rows.Count > 0 Then
            If IsNothing(dtMasterReturnProduct.CurrentRow) Then
                FilldataSlaveReturnProducts(dtMasterReturnProd.Rows(0)("Master_No"), dtMasterReturnProd.Rows(0)("point_No"))
            Else
                ' The values are read from the row bound to the current grid row, so the grid's
                ' sort order does not matter.
                FilldataSlaveReturnProducts(CurrentReturnRow.Item("Master_No"), CurrentReturnRow.Item("point_No"))
            End If
        Else
            FilldataSlaveReturnProducts(0, 0)
        End If

        If dtMasterReturnProd.Rows.Count > 0 Then
            ' Val reads the leading number from the label text set at the top of the method and
            ' stops at the first character it cannot read.
            Dim RetTotal As Double = Val(lblRetTotal.Text)
            For i As Integer = 0 To dtMasterReturnProd.Rows.Count - 1
                ' The running total is kept as a number: each pass adds the row's TotalRetInv
                ' and reformats the label. For example, 12.50 plus a row of 7.25 gives
                ' 19.75.
                RetTotal += IIf(IsDBNull(dtMasterReturnProd.Rows(i)("TotalRetInv")), 0, dtMasterReturnProd.Rows(i)("TotalRetInv"))
                lblRetTotal.Text = RetTotal.ToString(FormatDecimals)

            Next
            ' The label shows the number of master rows, not an amount.
            lblTotalReturnProducts.Text = dtMasterReturnProd.Rows.Count
            ' The print target comes from the first data row, not the selected row, so after a
            ' reload the return button prints row 0 until a cell click changes it. An InvoiceNo
            ' that is DBNull or reads as 0 is stored as -1.
            If dtMasterReturnProd.Rows.Count = 0 Then
                CurrentReturnInv = -1
            ElseIf IsDBNull(dtMasterReturnProd.Rows(0)("InvoiceNo")) Then
                CurrentReturnInv = -1
            ElseIf Val(dtMasterReturnProd.Rows(0)("InvoiceNo")) = 0 Then
                CurrentReturnInv = -1
            Else
                CurrentReturnInv = dtMasterReturnProd.Rows(0)("InvoiceNo")
            End If

            CurrentReturnMaster = IIf(dtMasterReturnProd.Rows.Count = 0, -1, dtMasterReturnProd.Rows(0)("Master_No"))
        Else
            lblTotalReturnProducts.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the lines of one return, identified by master number and point, and derives the two
    ''' count labels from them.
    ''' </summary>
    Private Sub FilldataSlaveReturnProducts(Master_No, point_No)
        dtSlaveReturnProd = SalesReportMaker.dtAllSlaveReturnProducts(Master_No, point_No, CompanyIncludeTax, SalePriceType)

        dtSlaveReturnProduct.DataSource = dtSlaveReturnProd
        ' Items is the sum of Qty and categories is the line count. For example, lines with Qty 2
        ' and 3 give items 5 and categories 2.
        Dim Count As Double
        If dtSlaveReturnProd.Rows.Count > 0 Then
            For i As Integer = 0 To dtSlaveReturnProd.Rows.Count - 1
                Count += dtSlaveReturnProd.Rows(i)("Qty")
            Next
            lblItemsReturnProducts.Text = Count
            lblCategoriesReturnProducts.Text = dtSlaveReturnProd.Rows.Count
        Else
            lblCategoriesReturnProducts.Text = 0
            lblItemsReturnProducts.Text = 0

        End If

    End Sub


    ''' <summary>
    ''' Needs a current grid row. The cast holds only while the grid is bound to a DataTable, so its
    ''' rows are DataRowViews.
    ''' </summary>
    Private Function CurrentReturnRow() As DataRowView
        Return DirectCast(dtMasterReturnProduct.CurrentRow.DataBoundItem, DataRowView)
    End Function

    Private Sub CheckEndDate()
        ' If the staff-meals end date is before the start date, it is pulled up to the start date
        ' and the staff-meals data is reloaded.
        If dtpEndStaffMeals.Value < dtpStartStaffMeals.Value Then
            dtpEndStaffMeals.Value = dtpStartStaffMeals.Value
            FilldataMasterStaffMeals()
        End If
    End Sub
    Private Sub CheckEndDate1()
        ' Setting the end date raises DatEndDate_ValueChanged, which calls this method again. That
        ' nested call finds the dates equal and changes nothing more.
        If DatEndDateReturnProduct.Value < DatStartDateReturnProduct.Value Then
            DatEndDateReturnProduct.Value = DatStartDateReturnProduct.Value
            FilldataMasterStaffMeals()
        End If
    End Sub

    Private Sub cmdUserStaffMeals_SelectionChangeCommitted(sender As Object, e As EventArgs)
        dtSlaveStaff.Rows.Clear()

        FilldataMasterStaffMeals()
    End Sub

    Private Sub dtpStartStaffMeals_ValueChanged(sender As Object, e As EventArgs) Handles dtpStartStaffMeals.ValueChanged
        ' FirstTime holds back these reloads while it is True.
        If FirstTime = False Then
            CheckEndDate()
            dtSlaveInv.Rows.Clear()

            FilldataMasterStaffMeals()
            Dim Count As Double
            ' The labels are recounted from dtSlaveStaff as it stands after the reload.
            If dtSlaveStaff.Rows.Count > 0 Then
                For i As Integer = 0 To dtSlaveStaff.Rows.Count - 1
                    Count += dtSlaveStaff.Rows(i)("Qty")
                Next
                lblItemsStaffMeals.Text = Count

                lblCategoriesStaffMelas.Text = dtSlaveStaff.Rows.Count
            Else
                lblCategoriesStaffMelas.Text = 0
                lblItemsStaffMeals.Text = 0

            End If
        End If
    End Sub

    Private Sub CombPointName_SelectionChangeCommitted(sender As Object, e As EventArgs)
        dtSlaveReturnProd.Rows.Clear()
        FilldataMasterReturnProducts()
    End Sub

    ''' <summary>
    ''' Clears the old detail lines, makes sure the end date is not before the start, reloads the
    ''' master grid, and then recounts the labels from the detail table that reload left behind.
    ''' </summary>
    Private Sub DatStartDate_ValueChanged(sender As Object, e As EventArgs) Handles DatStartDateReturnProduct.ValueChanged
        If FirstTime = False Then
            dtSlaveReturnProd.Rows.Clear()
            CheckEndDate1()
            FilldataMasterReturnProducts()
            Dim Count As Double
            If dtSlaveReturnProd.Rows.Count > 0 Then
                For i As Integer = 0 To dtSlaveReturnProd.Rows.Count - 1
                    Count += dtSlaveReturnProd.Rows(i)("Qty")
                Next
                lblItemsReturnProducts.Text = Count

                lblCategoriesReturnProducts.Text = dtSlaveReturnProd.Rows.Count
            Else
                lblCategoriesReturnProducts.Text = 0
                lblItemsReturnProducts.Text = 0

            End If
        End If
    End Sub

    Private Sub DatEndDate_ValueChanged(sender As Object, e As EventArgs) Handles DatEndDateReturnProduct.ValueChanged
        If FirstTime = False Then
            dtSlaveReturnProd.Rows.Clear()
            CheckEndDate1()
            FilldataMasterReturnProducts()
        End If
    End Sub

    Private Sub dtMasterReturnProduct_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtMasterReturnProduct.CellClick
        ' A RowIndex of -1 is the column header, which does nothing.
        If e.RowIndex <> -1 Then
            ' An InvoiceNo of DBNull or "0" becomes -1. The master number is stored beside it so
            ' the return button prints the clicked row.
            CurrentReturnInv = IIf(IsDBNull(CurrentReturnRow.Item("InvoiceNo")) OrElse Val(CurrentReturnRow.Item("InvoiceNo")) = 0,
                            -1, CurrentReturnRow.Item("InvoiceNo"))
            CurrentReturnMaster = CurrentReturnRow.Item("Master_No")

            FilldataSlaveReturnProducts(CurrentReturnRow.Item("Master_No"), CurrentReturnRow.Item("point_No"))
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the point combo and the cashier combo of the returns tab.
    ''' </summary>
    Private Sub CombCashierName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CombPointNameReturnProduct.SelectionChangeCommitted, CombCashierNameReturnProduct.SelectionChangeCommitted
        dtSlaveReturnProd.Rows.Clear()

        FilldataMasterReturnProducts()

        Dim Count As Double
        If dtSlaveReturnProd.Rows.Count > 0 Then
            For i As Integer = 0 To dtSlaveReturnProd.Rows.Count - 1
                Count += dtSlaveReturnProd.Rows(i)("Qty")
            Next
            lblItemsReturnProducts.Text = Count

            lblCategoriesReturnProducts.Text = dtSlaveReturnProd.Rows.Count
        Else
            lblCategoriesReturnProducts.Text = 0
            lblItemsReturnProducts.Text = 0

        End If
        ' The sales tab's point combo is then set to the same point, and its expenses and invoice
        ' grid are refreshed, so both tabs show one point.
        cmdPoints.SelectedValue = CombPointNameReturnProduct.SelectedValue
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    Private Sub mtStartTime_TypeValidationCompleted(sender As Object, e As TypeValidationEventArgs) Handles mtStartTimeReturnProduct.TypeValidationCompleted
        ' Three outcomes: bad input in a non-blank box sets the error and shows a message without
        ' reloading, while a blank box or valid input clears the error and reloads. The error text
        ' set here is what makes the loader ignore this box.
        If (e.IsValidInput = False) Then
            If (mtStartTimeReturnProduct.Text.Trim <> ":") Then
                ErrorProviderTime.SetError(mtStartTimeReturnProduct, "IncorrectTime")
                Dim frm As New frm_Msg(ChangeMessages("IncorrectTime"), False, 0) : frm.ShowDialog()
                Exit Sub
            Else
                ErrorProviderTime.SetError(mtStartTimeReturnProduct, "")

                FilldataMasterReturnProducts()


            End If
        Else
            ErrorProviderTime.SetError(mtStartTimeReturnProduct, "")
            FilldataMasterReturnProducts()


        End If

    End Sub

    ''' <summary>
    ''' Same rules as the start-time handler, applied to the end-time box.
    ''' </summary>
    Private Sub mtEndTime_TypeValidationCompleted(sender As Object, e As TypeValidationEventArgs) Handles mtEndTimeReturnProduct.TypeValidationCompleted

        If (e.IsValidInput = False) Then
            If (mtEndTimeReturnProduct.Text.Trim <> ":") Then
                ErrorProviderTime.SetError(mtEndTimeReturnProduct, "IncorrectTime")
                Dim frm As New frm_Msg(ChangeMessages("IncorrectTime"), False, 0) : frm.ShowDialog()
                Exit Sub
            Else
                ErrorProviderTime.SetError(mtEndTimeReturnProduct, "")

                FilldataMasterReturnProducts()

            End If
        Else
            ErrorProviderTime.SetError(mtEndTimeReturnProduct, "")
            FilldataMasterReturnProducts()


        End If


    End Sub

    ''' <summary>
    ''' Keyboard moves change the current row without a CellClick, so the detail lines are reloaded
    ''' here for the row under the cursor. The print target is not updated here.
    ''' </summary>
    Private Sub dtMasterReturnProduct_KeyUp(sender As Object, e As KeyEventArgs) Handles dtMasterReturnProduct.KeyUp
        If dtMasterReturnProduct.Rows.Count > 0 Then
            dtSlaveReturnProd = SalesReportMaker.dtAllSlaveReturnProducts(CurrentReturnRow.Item("Master_No"), CurrentReturnRow.Item("point_No"), CompanyIncludeTax, SalePriceType)
            dtSlaveReturnProduct.DataSource = dtSlaveReturnProd

        End If

        Dim Count As Double
        ' If the master grid is empty, the labels are recounted from whatever detail table was
        ' last loaded.
        If dtSlaveReturnProd.Rows.Count > 0 Then
            For i As Integer = 0 To dtSlaveReturnProd.Rows.Count - 1
                Count += dtSlaveReturnProd.Rows(i)("Qty")
            Next
            lblItemsReturnProducts.Text = Count

            lblCategoriesReturnProducts.Text = dtSlaveReturnProd.Rows.Count
        Else
            lblCategoriesReturnProducts.Text = 0
            lblItemsReturnProducts.Text = 0

        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the staff-meals point combo and the user combo.
    ''' </summary>
    Private Sub cmdPointStaffMeals_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdPointStaffMeals.SelectionChangeCommitted, cmdUserStaffMeals.SelectionChangeCommitted
        dtSlaveStaff.Rows.Clear()

        FilldataMasterStaffMeals()

    End Sub

    Private Sub gvMasterStaffMeals_KeyUp(sender As Object, e As KeyEventArgs) Handles gvMasterStaffMeals.KeyUp
        If gvMasterStaffMeals.Rows.Count > 0 Then

            ' A staff-meal line set is picked out by the current row's Master_No and UserID.
            dtSlaveInv = SalesReportMaker.dtAllSlaveStaffMeals2(DirectCast(gvMasterStaffMeals.CurrentRow.DataBoundItem, DataRowView).Row("Master_No"), DirectCast(gvMasterStaffMeals.CurrentRow.DataBoundItem, DataRowView).Row("UserID"))
            gvSlaveStaffMeals.DataSource = dtSlaveInv
            Dim Count As Double
            If dtSlaveInv.Rows.Count > 0 Then
                For i As Integer = 0 To dtSlaveInv.Rows.Count - 1
                    Count += dtSlaveInv.Rows(i)("Qty")
                Next
                lblItemsStaffMeals.Text = Count

                lblCategoriesStaffMelas.Text = dtSlaveInv.Rows.Count
            Else
                lblCategoriesStaffMelas.Text = 0
                lblItemsStaffMeals.Text = 0

            End If
        End If

    End Sub
    Private Sub ButtReturnProduct_Click(sender As Object, e As EventArgs) Handles btn_ReturnProduct.Click
        If dtMasterReturnProduct.Rows.Count <= 0 Then
            Exit Sub
        End If
        ' CurrentReturnInv is -1 when the chosen return has no usable invoice number.
        PrintCrystalReport.PrintTheLastReturnInvoice(CurrentReturnInv, CurrentReturnMaster)
    End Sub

    Private Sub Butt_PrintReport_Click(sender As Object, e As EventArgs) Handles btn_OutPrintReport.Click
        If gvMasterStaffMeals.Rows.Count <= 0 Then
            Exit Sub
        End If
        ' AllowToClick is cleared while the viewer is open and set again after it is disposed, so
        ' a second click on any button that checks the flag does not start another report.
        If AllowToClick = True Then
            AllowToClick = Not AllowToClick
            Dim FM As New frmCrystal_ReportsViewer()
            FM.r = PrintCrystalReport.PrintStaffMealsReport(dtpStartStaffMeals.Value.ToShortDateString, dtpEndStaffMeals.Value.ToShortDateString, cmdUserStaffMeals.SelectedValue,
                                                                     cmdUserStaffMeals.Text, lblCategoriesStaffMelas.Text, lblItemsStaffMeals.Text)

            FM.ShowDialog()
            FM.Dispose()
            AllowToClick = Not AllowToClick
        End If
    End Sub

    Private Sub btnAuntiAnnesReport_Click(sender As Object, e As EventArgs) Handles btn_AuntiAnnesReport.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If gvAllMasterInvoice.Rows.Count <= 0 Then
                Exit Sub
            End If
            If AllowToClick = True Then
                AllowToClick = Not AllowToClick
                Dim FM As New frmCrystal_ReportsViewer()
                ' The time boxes are sent trimmed with the date range. On a blank box that leaves
                ' ":".
                FM.r = PrintCrystalReport.rptAllInformationForSolleLixdt(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim)

                FM.ShowDialog()
                FM.Dispose()
                AllowToClick = Not AllowToClick

            End If
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, btn_SalesProductbygroup.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If AllowToClick = True Then
                AllowToClick = Not AllowToClick
                Dim FM As New frmCrystal_ReportsViewer()
                ' The group and store combo values are passed with a fixed -1 as the last
                ' argument.
                FM.r = PrintCrystalReport.PrintSoldQtyReportToSalesProducts(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, cmbGroupItem.SelectedValue, Cmb_StoreQty.SelectedValue, -1)

                FM.ShowDialog()
                FM.Dispose()
                AllowToClick = Not AllowToClick
            End If
        End If
    End Sub

    Private Sub dtpStartDate_CloseUp(sender As Object, e As EventArgs) Handles dtpStartDate.CloseUp
        ' In shift mode with a single cashier chosen (not -1), the cashier's EndShift decides the
        ' end date. "1" moves it to the next day, and anything else keeps the start date.
        If CB_ByShift.Checked Then
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtAll As DataTable
                Try
                    dtAll = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)
                    If dtAll.Rows.Count > 0 Then
                        If dtAll.Rows(0)("EndShift").ToString = "1" Then
                            dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
                        Else
                            dtpEndDate.Value = dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception

                End Try

                ' Each lookup has its own Try, so a failed lookup leaves its box unchanged while
                ' the others still run. If the user lookup failed, dtAll is Nothing, both time
                ' lookups throw, and both boxes are left unchanged.
                Try
                    ' The start time comes from the cashier's first sign-in on the start date.
                    ' With no sign-in, the default StartTime is used.
                    Dim dtAll2 As DataTable = UserInOut.GetUserIn(cmdCashier.SelectedValue, dtpStartDate.Value, dtAll.Rows(0)("EndShift").ToString).Tables(0)
                    If dtAll2.Rows.Count > 0 Then
                        ' The time is cut from characters 11 to 15 of ActionTime's text, which the
                        ' query gives in style 120 (yyyy-mm-dd hh:mi:ss) whatever the machine's
                        ' locale, so "2026-12-17 07:30:00" gives "07:30".
                        mtbStartTime.Text = dtAll2.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If

                Catch ex As Exception

                End Try

                Try
                    ' The end time comes from the cashier's sign-out on the end date, which may be
                    ' the next day. With no sign-out, the default EndTime is used.
                    Dim dtAll2 As DataTable = UserInOut.GetUserOut(cmdCashier.SelectedValue, dtpEndDate.Value, dtAll.Rows(0)("EndShift").ToString).Tables(0)
                    If dtAll2.Rows.Count > 0 Then
                        mtbEndTime.Text = dtAll2.Rows(0)("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbEndTime.Text = EndTime
                    End If

                Catch ex As Exception

                End Try

            End If

        Else
            ' A day that does not start at 00:00 runs into the next date. For example, with
            ' StartTime "06:00", a start of the 10th gives an end of the 11th.
            If StartTime <> "00:00" Then
                dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpStartDate.Value)
            End If
            Try
                Dim dtAll2 As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                If dtAll2.Rows.Count > 0 Then
                    mtbStartTime.Text = dtAll2.Rows(0)("ActionTime").ToString.Substring(11, 5)
                Else
                    mtbStartTime.Text = StartTime
                End If

            Catch ex As Exception

            End Try

            Try
                Dim dtAll2 As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                If dtAll2.Rows.Count > 0 Then
                    mtbEndTime.Text = dtAll2.Rows(0)("ActionTime").ToString.Substring(11, 5)
                Else
                    mtbEndTime.Text = EndTime
                End If

            Catch ex As Exception

            End Try

        End If
        ' Expenses and the invoice grid reload after the dates and times are set, so they use the
        ' new range.
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    Private Sub btnLessLimitOfRequest_Click(sender As Object, e As EventArgs) Handles btn_LessLimitOfRequest.Click
        If AllowToClick = True Then
            AllowToClick = Not AllowToClick
            Dim FM As New frmCrystal_ReportsViewer()

            ' Runs the request-limit report for the supplier selected in cmbSuppliers.
            FM.r = PrintCrystalReport.getLessLimitOfRequestOfProduct(cmbSuppliers.SelectedValue)

            FM.ShowDialog()
            FM.Dispose()
            AllowToClick = Not AllowToClick
        End If
    End Sub

    ''' <summary>
    ''' Key presses on this button build keyDownStrting. Backspace empties it. The string is shared
    ''' with btnDailyReportToSalesProducts_KeyDown.
    ''' </summary>
    Private Sub btnRelatedItem_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_RelatedItem.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            ' Keys values for A to Z equal their uppercase character codes, so typing m-a-s-t-e-r
            ' adds "MASTER" whatever the Shift state.
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If
        ' The four cost and profit labels flip visibility when the text matches. Any further key
        ' adds to the text, so it stops matching until Backspace clears it.
        If keyDownStrting.Trim = "MASTER" Then
            lbl_TotalCost1.Visible = Not (lbl_TotalCost1.Visible)
            lblTotalCostValue.Visible = Not (lblTotalCostValue.Visible)
            lbl_TotalProfit.Visible = Not (lbl_TotalProfit.Visible)
            lblTotalProfitValue.Visible = Not (lblTotalProfitValue.Visible)
        End If


    End Sub


    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQuantity.KeyPress
        ' Typed characters for the quantity box are filtered by numeric_.
        numeric_(txtQuantity, e, ValidType.Dob)
    End Sub

    Private Sub DateTimePicker2_CloseUp(sender As Object, e As EventArgs) Handles DateEnd1.CloseUp, DateStart2.CloseUp
        ' The product report reloads whenever either date picker closes. Val turns an empty or
        ' non-numeric quantity into 0.
        Dim dt As DataTable = SalesReportMaker.SelectGet_ReportOfProduct(DateStart2.Value.ToShortDateString, DateEnd1.Value.ToShortDateString, Val(txtQuantity.Text), cmbSupplier2.SelectedValue)
        gvProduct.DataSource = dt
    End Sub

    Private Sub txtQuantity_TextChanged(sender As Object, e As EventArgs) Handles txtQuantity.TextChanged
        Dim dt As DataTable = SalesReportMaker.SelectGet_ReportOfProduct(DateStart2.Value.ToShortDateString, DateEnd1.Value.ToShortDateString, Val(txtQuantity.Text), cmbSupplier2.SelectedValue)
        gvProduct.DataSource = dt
    End Sub

    Private Sub btnDailyReportToSalesProducts_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_DailyReportToSalesProducts.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            ' Unlike the Convert.ToChar path above, this goes through the live keyboard state, so
            ' Shift and the keyboard layout affect the character added.
            keyDownStrting &= GetAsciiCharacter(e.KeyCode)
        End If
        ' The text is compared with the FirstActiveCode setting. A match only shows lblValueDiff
        ' and never hides it.
        If keyDownStrting.Trim = My.Settings.FirstActiveCode Then
            lblValueDiff.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Win32 call that turns a virtual key and a 256-byte key state into characters. It returns how
    ''' many characters it wrote.
    ''' </summary>
    Public Declare Function ToAscii Lib "User32.dll" (ByVal uVirtKey As Integer, ByVal uScanCode As Integer, ByVal lpbKeyState() As Byte, ByVal lpChar() As Byte, ByVal uFlags As Integer) As Integer
    Public Declare Function GetKeyboardState Lib "User32.dll" (ByVal pbKeyState() As Byte) As Integer
    ''' <summary>
    ''' Reads the whole keyboard state and converts uVirtKey with a scan code of 0. Only a result of
    ''' exactly one character is used, and any other result gives Char.MinValue.
    ''' </summary>
    Private Function GetAsciiCharacter(uVirtKey As Integer) As Char
        Dim lpbKeyState(0 To 255) As Byte
        GetKeyboardState(lpbKeyState)
        Dim lpChar(0 To 1) As Byte
        If ToAscii(uVirtKey, 0, lpbKeyState, lpChar, 0) = 1 Then
            Return Convert.ToChar(lpChar(0))
        Else
            Return Char.MinValue
        End If
    End Function
    Private Sub cmbRetGroupItem_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbRetGroupItem.SelectionChangeCommitted
        ' The product list for the chosen group gets an "all items" row with barcode "-1" at index
        ' 0 before binding, so that row is the first entry in cmdReturnProduct.
        dtProductInformation = SalesReportMaker.dtAllProductsInformation(CompID, LocalBranchNo, cmbRetGroupItem.SelectedValue)

        Dim dtRow As DataRow
        dtRow = dtProductInformation.NewRow

        dtRow("P_EDesc") = ChangeMessages("AllItems")
        dtRow("P_Barcode") = "-1"
        dtProductInformation.Rows.InsertAt(dtRow, 0)
        cmdReturnProduct.DataSource = dtProductInformation
        cmdReturnProduct.DisplayMember = "P_EDesc"
        cmdReturnProduct.ValueMember = "P_Barcode"
        ' The returns reload then reads the rebound cmdReturnProduct's SelectedValue.
        FilldataMasterReturnProducts()
    End Sub
    Private Sub cmdReturnProduct_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdReturnProduct.SelectionChangeCommitted

        FilldataMasterReturnProducts()

    End Sub


End Class
