' Lists a day's or a chosen range's master invoices in a grid, and lets the user reprint them,
' open their detail lines and, behind a typed password, change their payment types. Load reads the
' program settings for the start and end times, picks a date range from the clock and fills the
' grid through FillGV_AllMasterInvoiceBydate, while FillGV_AllMasterInvoice lists today's invoices
' instead. Both store the result in dtAllMasterInvoice and make its first row the current invoice.
' Click and key handlers keep SlaveInv_No, PosNo and SelectedRowIndex in step with the grid, and
' the print handlers read those fields. Public members carry results back to the opening form
' after this form closes.
Imports System.Data.SqlClient
Imports System.Data
Imports POSBuissnes
Imports System.DirectoryServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Public Class Frm_AllInvoiceOfTheCurrentDay
    Private dtSlaveInv As DataTable
    ''' <summary>
    ''' Invoice number and point of the current invoice. They are set from the first loaded row and
    ''' from grid clicks and arrow keys, and the print handlers read them.
    ''' </summary>
    Dim SlaveInv_No As Integer = 0, PosNo As Integer = 0, SlaveInv_DateTimeOfSell As String = ""
    Private dtAllMasterInvoice As New DataTable
    ''' <summary>
    ''' Grid index tracked by the key handlers. The F3 shortcuts print only while it is not 0, and
    ''' loads set it to 1 whenever rows exist.
    ''' </summary>
    Private SelectedRowIndex As Integer = -1
    ''' <summary>
    ''' Passed as the first query argument to limit the row count. Date changes, show-all and the
    ''' date checkbox clear it to "", which removes the limit for every later query.
    ''' </summary>
    Private TopInvoice As String = "TOP(20)"
    Private CompanyIncludeTax As Boolean
    ''' <summary>
    ''' The ":" start values are replaced in Load by the times read from settings. Zero-padded
    ''' "HH:mm" text is expected, because Load compares the times as strings.
    ''' </summary>
    Private StartTime As String = ":"
    Private EndTime As String = ":"
    ''' <summary>
    ''' Characters typed while Btn_Update or btn_PrintSelectedInvoice has focus collect here. Only
    ''' the print button's handler checks them against the two passwords below.
    ''' </summary>
    Private keyDownStrting As String = ""
    ''' <summary>
    ''' They stay "" when the permission lookup fails, and an empty typed string never matches
    ''' because of the non-empty check.
    ''' </summary>
    Private PasswordSaveInv As String = ""
    Private PasswordUpdateInv As String = ""
    ''' <summary>
    ''' Passed unchanged to every invoice query.
    ''' </summary>
    Private _NoinvoicePrinted As String = ""
    ''' <summary>
    ''' Read by the opening form after Close: a held invoice sets them, and any other print resets
    ''' them to False and -1.
    ''' </summary>
    Public InvPrintA4 As Boolean = False
    Public TableID As Integer = -1
    Private InternetConnection As Boolean = True
    Private NoActivationDay As Integer = -5
    Private CardSetting As String = ""
    Dim PrintReportIntegration As Boolean = False
    Private oShared As New POSBuissnes.A_SharedClass()
    Dim stCompinfo As A_SharedClass.stCompanyInfo
    Dim stPoint As A_SharedClass.stPointInfo
    Private stSetting As A_SharedClass.stSettingProgram
    ''' <summary>
    ''' Set only when a clicked row's customer phone is "0". They are not cleared when another row
    ''' is clicked, and btn_PrintProfoma_Click reads them.
    ''' </summary>
    Dim _holdNo As Integer = 0, _CustId As Integer = 0
    ''' <summary>
    ''' Becomes True after an edit ends in the column at index 13 and is never cleared, so every
    ''' later save click writes all rows.
    ''' </summary>
    Private IsSaveOk As Boolean = False
    ''' <summary>
    ''' The stored argument goes into every invoice query, and any value other than "0" also hides
    ''' the invoice value column.
    ''' </summary>
    Public Sub New(NoinvoicePrinted As String)
        ' This call is required by The Windows Form Designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        _NoinvoicePrinted = NoinvoicePrinted
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Frm_AllInvoiceOfTheCurrentDay_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' These two lookups run outside the Try, so a failure here leaves the Load handler before
        ' anything else runs.
        stCompinfo = oShared.Get_CompanyInfo()
        stPoint = oShared.Get_PointInfo()
        Try
            btn_PrintSelectedInvoice.Enabled = True
            SharedFunction.ChangeLanguage(Me)
            SharedFunction.ChangeLanguageGrid(gvAllMasterInvoice)
            FillPaymentType()
            ' The settings come back as one string array indexed by position. The positions used
            ' below are fixed and read without bounds checks.
            Dim arrSetting() As String = CType(ProgramSettings.GetAllSettings(1, CompID, LocalBranchNo), String())
            Dim Days As Integer = CInt(arrSetting(201))
            If (Days > 0) Then
                DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-Days)
            End If
            StartTime = arrSetting(146)
            EndTime = arrSetting(147)
            ' Each assignment that changes a picker's value raises its ValueChanged handler, which
            ' clears TopInvoice and reloads the grid.
            DateTimePicker1.Value = Now.Date

            ' The times compare as zero-padded "HH:mm:ss" strings. With StartTime "04:00", a run
            ' at 03:30:00 gives "03:30:00" <= "04:00:00", so the range starts yesterday and ends
            ' today.
            If (DateTime.Now.ToString("HH:mm:ss") >= "00:00:00" And DateTime.Now.ToString("HH:mm:ss") <= StartTime + ":00") Then
                DateTimePicker1.Value = DateAdd(DateInterval.Day, -1, DateTimePicker1.Value)
                DateTimePicker2.Value = DateTime.Now.ToString("yyyy/MM/dd")
            Else
                ' After the start time the range runs from today to one day after
                ' DateTimePicker2's current value. For StartTime "04:00" at 10:00, "10:00:00" is
                ' greater than "04:00:00", so this branch runs. With "00:00" the pickers stay as
                ' they are.
                If (StartTime <> "00:00") Then
                    DateTimePicker1.Value = DateTime.Now.ToString("yyyy/MM/dd")
                    DateTimePicker2.Value = DateAdd(DateInterval.Day, 1, DateTimePicker2.Value)
                End If
            End If
            ' Reads the tax flag from the first company row by column position. With no row,
            ' CompanyIncludeTax keeps False.
            Dim dtCompany As DataTable = Company.GetCompanyInformations_ByID(CompID).Tables(0)
            If dtCompany.Rows.Count > 0 Then
                CompanyIncludeTax = CBool(dtCompany.Rows(0)(10).ToString)
            End If
            FillGV_AllMasterInvoiceBydate()
            If gvAllMasterInvoice.RowCount > 0 Then
                ' Index 1 rather than 0 lets F3 print right after loading.
                SelectedRowIndex = 1
            End If

            Debug.Print(arrSetting(126).ToString)
            ' Chooses which A4 checkbox starts checked. The two CheckedChanged handlers then keep
            ' at most one of them on.
            If CBool(arrSetting(126)) Then
                If CBool(arrSetting(263)) Then
                    CB_InvPrintCustomizedA4.Checked = True
                Else
                    CB_InvPrintA4.Checked = True
                End If
            Else
                CB_InvPrintA4.Checked = False
                CB_InvPrintCustomizedA4.Checked = False
            End If
            If CBool(arrSetting(210)) Then
                Label4.Visible = True
                lbl_SumInvoice.Visible = True
            Else
                Label4.Visible = False
                lbl_SumInvoice.Visible = False
            End If
            chk_changeQty.Visible = False
            ' Val turns the text into a number before the Boolean conversion. "1" gives 1.0 and so
            ' True, while "0" or non-numeric text gives 0 and so False.
            PrintReportIntegration = If(Not IsDBNull(arrSetting(249)), Convert.ToBoolean(Val(arrSetting(249))), False)
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "Frm_AllInvoiceOfTheCurrentDay_Load", ex, variables.User_ID)
        End Try

        ' A failed lookup is ignored, which leaves both passwords "" so that no typed string
        ' unlocks the save or update buttons.
        Try
            Dim dsPermision As DataSet = User.GetUserPermissionInformations_ByID(UserID, CompID, LocalBranchNo)
            If Not IsDBNull(dsPermision.Tables(0).Rows(0)("PWDBtnSplit")) Then : PasswordSaveInv = dsPermision.Tables(0).Rows(0)("PWDBtnSplit") : End If
            If Not IsDBNull(dsPermision.Tables(0).Rows(0)("PasswordChangeSalePrice")) Then : PasswordUpdateInv = dsPermision.Tables(0).Rows(0)("PasswordChangeSalePrice") : End If
            dsPermision.Dispose()
        Catch ex As Exception

        End Try

        btn_ChangeVisa.Visible = False
        CardSetting = POSBuissnes.MassIntegration.FillCardSetting()
        lbl_phoneNo.Visible = False
        lbl_address.Visible = False
        lbl_CustAddress.Visible = False
        lbl_CustPhone.Visible = False
    End Sub
    ''' <summary>
    ''' The combo column shows the English or the other description, but its cell values are
    ''' Pymnt_Type_ID. That is why other handlers compare the cell value with 7 and 8.
    ''' </summary>
    Sub FillPaymentType()
        Dim ds As DataSet = PaymentType.GetAll_PaymentType()
        If InterfaceLanguage = InterfaceEnglish Then : CType(gvAllMasterInvoice.Columns("Col_typPay"), DataGridViewComboBoxColumn).DisplayMember = "EDesc"
        Else : CType(gvAllMasterInvoice.Columns("Col_typPay"), DataGridViewComboBoxColumn).DisplayMember = "ADesc" : End If

        CType(gvAllMasterInvoice.Columns("Col_typPay"), DataGridViewComboBoxColumn).ValueMember = "Pymnt_Type_ID"
        CType(gvAllMasterInvoice.Columns("Col_typPay"), DataGridViewComboBoxColumn).DataSource = ds.Tables(0)
    End Sub
    ''' <summary>
    ''' The selection fields are updated only for data rows. A header click (RowIndex -1) resets
    ''' SelectedRowIndex.
    ''' </summary>
    Private Sub gvAllMasterInvoice_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvAllMasterInvoice.CellClick
        Try
            If e.RowIndex <> -1 Then
                ' The clicked grid row is mapped to its own table row, whatever order the grid
                ' shows.
                Dim clickedInv As DataRow = CType(gvAllMasterInvoice.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
                SlaveInv_No = clickedInv("Invoice_No")
                PosNo = clickedInv("point_No")
                Dim CustPhone As String = clickedInv("Cust_Phone")
                CustPhone = IIf(Not IsDBNull(CustPhone), CustPhone, "")

                ' A phone of exactly "0" marks the row as one whose proforma can be printed, and
                ' its invoice and customer IDs are kept for that button.
                If CustPhone = "0" Then
                    _holdNo = clickedInv("Invoice_No")
                    _CustId = clickedInv("Cust_ID")
                    btn_PrintProfoma.Visible = True
                Else
                    btn_PrintProfoma.Visible = False
                End If

                SelectedRowIndex = e.RowIndex
            Else
                SelectedRowIndex = -1
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            Call ErrorCs.Log_Error(Me.Name, "gvAllMasterInvoice_CellClick", ex, variables.User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Button visibility follows whether a hold number has been stored, not the currently clicked
    ''' row.
    ''' </summary>
    Private Sub ShowBtnProfomaInScreen()
        If _holdNo <> 0 Then
            btn_PrintProfoma.Visible = True
        Else
            btn_PrintProfoma.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Navigation updates happen only with more than one grid row. F3 and Escape are handled
    ''' whatever the row count.
    ''' </summary>
    Private Sub gvAllMasterInvoice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gvAllMasterInvoice.KeyUp
        Try
            If gvAllMasterInvoice.Rows.Count > 1 Then
                If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Return Or e.KeyCode = Keys.Next Or e.KeyCode = Keys.Prior Then
                    If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
                        ' Down and Return move the index up to the last row, Up stops at 0, and
                        ' the page keys jump to either end. With 20 rows and the index at 19, Down
                        ' leaves it at 19.
                        If SelectedRowIndex < gvAllMasterInvoice.Rows.Count - 1 Then
                            SelectedRowIndex += 1
                        End If
                    End If
                    If e.KeyCode = Keys.Up Then
                        If SelectedRowIndex <> 0 Then
                            SelectedRowIndex -= 1
                        End If
                    End If
                    If e.KeyCode = Keys.Prior Then
                        SelectedRowIndex = 0
                    End If
                    If e.KeyCode = Keys.Next Then
                        SelectedRowIndex = gvAllMasterInvoice.Rows.Count - 1
                    End If
                    If SelectedRowIndex > -1 Then
                        If SelectedRowIndex < gvAllMasterInvoice.Rows.Count Then
                            ' KeyUp fires after the grid has moved, so the invoice is read from
                            ' CurrentRow rather than from SelectedRowIndex, mapped to its own table
                            ' row whatever order the grid shows.
                            Dim currentInv As DataRow = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row
                            SlaveInv_No = currentInv("Invoice_No")
                            PosNo = currentInv("point_No")
                        End If
                    End If
                End If
            End If

            ' Prints only when the tracked index is not 0, so after PageUp F3 does nothing until
            ' the index moves.
            If e.KeyCode = Keys.F3 Then
                If SelectedRowIndex <> 0 Then
                    btnPrintSelectedInvoice_Click(sender, e)
                End If
            End If

            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "gvAllMasterInvoice_KeyUp", ex, variables.User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the grid's F3 rule when the key reaches the form itself.
    ''' </summary>
    Private Sub Frm_AllInvoiceOfTheCurrentDay_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                If SelectedRowIndex <> 0 Then
                    btnPrintSelectedInvoice_Click(sender, e)
                End If
            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "Frm_AllInvoiceOfTheCurrentDay_KeyDown", ex, variables.User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Every text change sets the static customer filter that SalesReportMaker uses and reruns the
    ''' date-range query, so each keystroke requeries.
    ''' </summary>
    Private Sub cmdCustumerName_TextChanged(sender As Object, e As EventArgs) Handles cmdCustumerName.TextChanged
        Try

            POSBuissnes.SalesReportMaker.CustInfo = cmdCustumerName.Text
            FillGV_AllMasterInvoiceBydate()
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "cmdCustumerName_KeyDown", ex, variables.User_ID)
        End Try
    End Sub
    Private Sub cmdCustumerName_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmdCustumerName.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                POSBuissnes.SalesReportMaker.CustInfo = cmdCustumerName.Text
                FillGV_AllMasterInvoiceBydate()
                ' With no rows, Rows(0) raises an exception that the Catch logs.
                gvAllMasterInvoice.Rows(0).Selected = True
            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "cmdCustumerName_KeyDown", ex, variables.User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Lists today's invoices with ":" as both times, ignoring the pickers and the shift times, and
    ''' newest invoice number first.
    ''' </summary>
    Sub FillGV_AllMasterInvoice()
        Try

            Dim ViewAllPoints As Boolean = False
            dtAllMasterInvoice = New DataTable
            Dim arrSetting() As String = CType(ProgramSettings.GetAllSettings(1, CompID, LocalBranchNo), String())
            ' The setting text is converted implicitly to Boolean and stored in a static member,
            ' which applies to later SalesReportMaker queries.
            ViewAllPoints = arrSetting(198)
            SalesReportMaker.ViewAllPoints = ViewAllPoints
            dtAllMasterInvoice = SalesReportMaker.FillMasterInvoices(TopInvoice, True, Date.Now.Date, Date.Now.Date, ":", ":", -1, -1, -1, -1, -1, "Select All", 0, 1, -1, -1, "Invoice_No Desc", _NoinvoicePrinted, "")

            gvAllMasterInvoice.AutoGenerateColumns = False
            gvAllMasterInvoice.DataSource = dtAllMasterInvoice
            lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
            Dim ValueOfAllInv As Double = 0

            ' The first row becomes the current invoice so that printing works without a click.
            ' With no rows the earlier SlaveInv_No and PosNo stay.
            If dtAllMasterInvoice.Rows.Count > 0 Then
                gvAllMasterInvoice.Rows(0).Selected = True
                SlaveInv_No = dtAllMasterInvoice.Rows(0)("Invoice_No")
                PosNo = dtAllMasterInvoice.Rows(0)("point_No")
                SlaveInv_DateTimeOfSell = dtAllMasterInvoice.Rows(0)("Sell_Date") & " " & dtAllMasterInvoice.Rows(0)("Sell_Time")

            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "FillGV_AllMasterInvoice", ex, variables.User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Queries the range shown in the pickers, using their Text and the shift times from settings,
    ''' then optionally merges a second result set.
    ''' </summary>
    Sub FillGV_AllMasterInvoiceBydate()
        Try


            dtAllMasterInvoice = SalesReportMaker.FillMasterInvoices(TopInvoice, True, DateTimePicker1.Text, DateTimePicker2.Text, StartTime, _
                                                                     EndTime, -1, -1, -1, -1, -1, "Select All", 0, 1, -1, variables.LocalBranchNo, -1, "Invoice_No Desc", _NoinvoicePrinted)
            ' Hides the value column but never shows it again, so the column stays hidden for the
            ' life of the form.
            If _NoinvoicePrinted <> "0" Then
                Me.gvAllMasterInvoice.Columns("Col_InvValue").Visible = False
            End If
            ' When the user setting is on, a second search for this point and branch runs. If it
            ' returns rows, the main rows are merged into it and the combined table replaces
            ' dtAllMasterInvoice.
            If My.Settings.BlackSettingServer Then

                Dim dtCancelInv As New DataTable
                dtCancelInv = SalesReportMaker.FillMasterInvoicesFullSearchBlack(TopInvoice, True, DateTimePicker1.Text, DateTimePicker2.Text, StartTime, _
                                                                                 EndTime, -1, -1, -1, -1, -1, "Select All", 0, 1, stPoint.pointNo,
                                                                                 variables.BlackStart, variables.LocalBranchNo, variables.CompID, -1, "Invoice_No Desc", _NoinvoicePrinted)

                If dtCancelInv.Rows.Count <> 0 Then
                    dtCancelInv.Merge(dtAllMasterInvoice)
                    Me.gvAllMasterInvoice.Columns("Col_InvoiceNo").Visible = False
                    ' In a DataView sort, "desc" applies only to Sell_Time, so dates ascend and,
                    ' within a date, times descend.
                    dtCancelInv.DefaultView.Sort = "Sell_Date,Sell_Time desc"
                    ' ToTable copies the rows in sorted order, so row indexes in
                    ' dtAllMasterInvoice match the grid's order for BtnPrintAll_Click.
                    dtCancelInv = dtCancelInv.DefaultView.ToTable()
                    dtAllMasterInvoice = New DataTable
                    dtAllMasterInvoice = dtCancelInv
                End If
            End If

            ' The count label and current invoice are set only when rows exist. An empty result
            ' clears the grid but leaves the previous label and invoice fields.
            If dtAllMasterInvoice.Rows.Count > 0 Then
                Dim ValueOfAllInv As Double = 0

                gvAllMasterInvoice.AutoGenerateColumns = False
                gvAllMasterInvoice.DataSource = dtAllMasterInvoice
                lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count

                lblTotalNumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count
                gvAllMasterInvoice.Rows(0).Selected = True
                SlaveInv_No = dtAllMasterInvoice.Rows(0)("Invoice_No")
                PosNo = dtAllMasterInvoice.Rows(0)("point_No")
                SlaveInv_DateTimeOfSell = dtAllMasterInvoice.Rows(0)("Sell_Date") & " " & dtAllMasterInvoice.Rows(0)("Sell_Time")

                ' Checking this box raises the handler shared with CB_InvPrintA4, which looks only
                ' at CB_InvPrintA4.
                CB_InvoiceStatus.Checked = True

            Else
                gvAllMasterInvoice.DataSource = dtAllMasterInvoice
            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "FillGV_AllMasterInvoiceBydate", ex, variables.User_ID)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing TopInvoice first makes the new range return all its rows.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Try
            TopInvoice = ""
            FillGV_AllMasterInvoiceBydate()
            If gvAllMasterInvoice.RowCount > 0 Then
                SelectedRowIndex = 1
            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "DateTimePicker1_ValueChanged", ex, variables.User_ID)
        End Try
    End Sub
    Private Sub DateTimePicker2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        Try
            TopInvoice = ""
            FillGV_AllMasterInvoiceBydate()
            If gvAllMasterInvoice.RowCount > 0 Then
                SelectedRowIndex = 1
            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "DateTimePicker2_ValueChanged", ex, variables.User_ID)
        End Try
    End Sub
    ''' <summary>
    ''' A held invoice (Col_Hold 1) is handed back to the opening form through TableID, InvPrintA4
    ''' and SourceInvoiceFromRePrint instead of being printed.
    ''' </summary>
    Private Sub btnPrintSelectedInvoice_Click(sender As System.Object, e As System.EventArgs) Handles btn_PrintSelectedInvoice.Click
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If gvAllMasterInvoice.CurrentRow.Cells("Col_Hold").Value = 1 Then
                InvPrintA4 = CB_InvPrintA4.Checked
                TableID = gvAllMasterInvoice.CurrentRow.Cells("Col_InvoiceNo").Value
                frmFrontOffice.SourceInvoiceFromRePrint = True
                Me.Close()
                Exit Sub
            Else
                InvPrintA4 = False
                TableID = -1
                Try

                    ' The two A4 layouts differ only in the last argument. The default receipt
                    ' path first loads the customer's points card into a static member read by the
                    ' report.
                    If CB_InvPrintA4.Checked Then

                        PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceIDA4(gvAllMasterInvoice.CurrentRow.Cells("Col_InvoiceNo").Value, True, "", PosNo, CompanyIncludeTax, CompID, variables.LocalBranchNo, False, False)

                    ElseIf CB_InvPrintCustomizedA4.Checked Then
                        PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceIDA4(gvAllMasterInvoice.CurrentRow.Cells("Col_InvoiceNo").Value, True, "", PosNo, CompanyIncludeTax, CompID, variables.LocalBranchNo, False, True)
                    Else
                        DealingWithSystemCustomerPoints(gvAllMasterInvoice.SelectedRows)
                        ' LineNo is set before each stage so that WriteError records where a
                        ' failure happened.
                        PrintCrystalReport.LineNo = 435
                        PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID_FromRestMain(SlaveInv_No, PosNo, CompanyIncludeTax)
                    End If

                    PrintCrystalReport.LineNo = 440
                    ' Marks the invoice as printed after the report call. An exception in any
                    ' earlier stage skips this, and the form still closes.
                    Product.UpdatePrintInvoice(SlaveInv_No, PosNo)
                    PrintIntegrationReport(SlaveInv_No)
                    PrintCrystalReport.LineNo = 444


                    btn_PrintSelectedInvoice.Enabled = False
                Catch ex As Exception
                    PrintCrystalReport.WriteError(ex.Message, PrintCrystalReport.LineNo, "btnPrintSelectedInvoice_Click", SlaveInv_No)
                    Debug.Print(ex.Message)
                End Try

                ' Closing is outside the Try, so the form closes whether or not printing
                ' succeeded.
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The customer is found by the name in the first selected row. If the lookup returns no row,
    ''' Rows(0) raises, and the caller's Try catches it before printing.
    ''' </summary>
    Private Sub DealingWithSystemCustomerPoints(ByVal selectedRows As DataGridViewSelectedRowCollection)
        If selectedRows.Count > 0 Then
            Dim custName As String = ""
            custName = gvAllMasterInvoice.SelectedRows(0).Cells("Col_CustName").Value.ToString()
            If Not IsDBNull(POSBuissnes.Customer.GetCustomerTreeInformations_ByName(custName, CompID, variables.LocalBranchNo).Tables(0).Rows(0)("PointsCard")) Then
                POSBuissnes.PrintCrystalReport.CustCard = POSBuissnes.Customer.GetCustomerTreeInformations_ByName(custName, CompID, variables.LocalBranchNo).Tables(0).Rows(0)("PointsCard")
            Else
                POSBuissnes.PrintCrystalReport.CustCard = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Errors are written through WriteError and never leave this method, so the caller's later
    ''' steps still run.
    ''' </summary>
    Private Sub PrintIntegrationReport(ByVal InvNo As Integer)
        Try
            Try
                PrintCrystalReport.LineNo = 17742
                PrintCrystalReport.PrintIntegrationReport(InvNo, CardSetting, PrintReportIntegration)
            Catch ex As Exception
                PrintCrystalReport.WriteError(ex.Message, PrintCrystalReport.LineNo, "PrintIntegrationRepor_RrPrintInv", InvNo)
            End Try
        Catch exa As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Every loaded invoice is printed with the receipt report, whichever A4 box is checked. Rows
    ''' are read from dtAllMasterInvoice by grid index, so both must be in the same order.
    ''' </summary>
    Private Sub BtnPrintAll_Click(sender As System.Object, e As System.EventArgs) Handles Btn_PrintAll.Click
        Try
            For i = 0 To gvAllMasterInvoice.Rows.Count - 1
                If i <> -1 Then
                    ProgressBar1.Visible = True
                    lbl_PleaseWait.Visible = True
                    ' The maximum is Count - 1 so that the last index reaches it. With 5 rows the
                    ' maximum is 4 and the values run 0 to 4.
                    ProgressBar1.Maximum = gvAllMasterInvoice.Rows.Count - 1
                    SlaveInv_No = dtAllMasterInvoice.Rows(i)("Invoice_No")
                    PosNo = dtAllMasterInvoice.Rows(i)("point_No")
                    PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID_FromRestMain(SlaveInv_No, PosNo, CompanyIncludeTax)
                    Try
                        ' A failure to mark one invoice as printed is ignored so that the loop
                        ' goes on to the next.
                        Product.UpdatePrintInvoice(SlaveInv_No, PosNo)
                    Catch ex As Exception

                    End Try
                    ProgressBar1.Value = i

                    SelectedRowIndex = i
                Else
                    SelectedRowIndex = -1
                End If
            Next
            ProgressBar1.Visible = False
            lbl_PleaseWait.Visible = False
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "BtnPrintAll_Click", ex, variables.User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking CB_DateInv raises its handler when it was checked, which disables the pickers and
    ''' reloads today's list a second time.
    ''' </summary>
    Private Sub btnShowAllInvoice_Click(sender As System.Object, e As System.EventArgs) Handles btn_ShowAllInvoice.Click
        TopInvoice = ""
        FillGV_AllMasterInvoice()
        CB_DateInv.Checked = False
    End Sub
    ''' <summary>
    ''' When checked, the pickers drive the query without a row limit. When unchecked, the tax flag
    ''' is reread and today's list is loaded with whatever TopInvoice holds.
    ''' </summary>
    Private Sub CbDateInv_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_DateInv.CheckedChanged
        If CB_DateInv.Checked Then
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
            TopInvoice = ""
            FillGV_AllMasterInvoiceBydate()
            If gvAllMasterInvoice.RowCount > 0 Then
                SelectedRowIndex = 1
            End If
        Else

            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False

            Dim dsCompany As DataSet = Company.GetCompanyInformations_ByID(CompID)
            If dsCompany.Tables(0).Rows.Count > 0 Then
                CompanyIncludeTax = CBool(dsCompany.Tables(0).Rows(0)(10).ToString)
            End If

            FillGV_AllMasterInvoice()
            If gvAllMasterInvoice.RowCount > 0 Then
                SelectedRowIndex = 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' A payment type of 7 opens the detail form in its second mode and passes it the customer, the
    ''' value and a payment subject through objCust. Other types open it with only the value.
    ''' </summary>
    Private Sub gvAllMasterInvoice_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gvAllMasterInvoice.CellMouseDoubleClick
        If gvAllMasterInvoice.Rows.Count > 0 Then
            If gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_typPay").Value = 7 Then
                Dim frm_SlaveInv As New Frm_AllSlaveInvoice(gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_InvoiceNo").Value, True)

                frm_SlaveInv.Cust_ID = gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_Cust_ID").Value
                frm_SlaveInv.TotalValue = gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_InvValue").Value
                objCust.name = gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_CustName").Value
                If InterfaceLanguage = InterfaceEnglish Then
                    objCust.subject = "دفعة عن فاتوره رقم " & gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_InvoiceNo").Value
                Else
                    objCust.subject = "دفعة عن فاتوره رقم " & gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_InvoiceNo").Value
                End If
                frm_SlaveInv.ShowDialog()
                ' An OK result checks CB_InvoiceStatus, whose handler looks only at the A4
                ' checkboxes.
                If frm_SlaveInv.DialogResult = Windows.Forms.DialogResult.OK Then
                    CB_InvoiceStatus.Checked = True
                End If
            Else
                Dim frm_SlaveInv As New Frm_AllSlaveInvoice(gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_InvoiceNo").Value, False)
                frm_SlaveInv.TotalValue = gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_InvValue").Value
                frm_SlaveInv.ShowDialog()
                If frm_SlaveInv.DialogResult = Windows.Forms.DialogResult.OK Then
                    CB_InvoiceStatus.Checked = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only an unmodified Enter opens the details. The KeyUp handler also treats Return as a move
    ''' down.
    ''' </summary>
    Private Sub gvAllMasterInvoice_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gvAllMasterInvoice.KeyDown
        Try
            If e.KeyData = Keys.Enter Then
                If gvAllMasterInvoice.Rows.Count > 0 Then
                    Dim frm_SlaveInv As New Frm_AllSlaveInvoice(gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_InvoiceNo").Value, False)
                    CB_InvoiceStatus.Checked = True
                    frm_SlaveInv.ShowDialog()
                End If
            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "Btn_ReceivablesSales_Click", ex, variables.User_ID)
        End Try
    End Sub
    ''' <summary>
    ''' Paired with CB_InvPrintCustomizedA4_CheckedChanged so that checking either A4 option clears
    ''' the other.
    ''' </summary>
    Private Sub CB_InvoiceStatus_CheckedChanged(sender As Object, e As EventArgs) Handles CB_InvoiceStatus.CheckedChanged, CB_InvPrintA4.CheckedChanged
        If CB_InvPrintA4.Checked = True Then
            CB_InvPrintCustomizedA4.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Colors each grid row from its detail lines in the range's slave table, and shows or hides
    ''' the status labels by CB_InvoiceStatus.
    ''' </summary>
    Sub GVRowColor()
        Try

            Dim _NextSlaveInv_No As String
            Dim MatchingRows As DataRow()

            Dim AllSlaveTable As DataSet = POSBuissnes.SalesReportMaker.GetISSelectSlaveTable(DateTimePicker1.Text, DateTimePicker2.Text)

            If CB_InvoiceStatus.Checked Then
                For i = 0 To dtAllMasterInvoice.Rows.Count - 1
                    _NextSlaveInv_No = gvAllMasterInvoice.Rows(i).Cells("Col_InvoiceNo").Value
                    ' The invoice number is concatenated into the Select filter as a numeric
                    ' comparison.
                    MatchingRows = AllSlaveTable.Tables(0).Select("Invoice_No = " & gvAllMasterInvoice.Rows(i).Cells("Col_InvoiceNo").Value)
                    Dim count As Integer = 0, count1 As Integer = 0
                    For MarchInRow = 0 To MatchingRows.GetUpperBound(0)
                        If MatchingRows(MarchInRow)("Cust_carNumber") = "1" Then
                            count += 1
                        End If
                        If MatchingRows(MarchInRow)("Cust_carNumber") = "0" Then
                            count1 += 1
                        End If
                        ' The color is decided as the lines are counted. All "1" lines give green,
                        ' and any "0" line after a "1" turns it yellow. For "1","1","0" the counts
                        ' reach 2 and 1, so the row is yellow. Rows without any "1" keep their
                        ' color.
                        If count > 0 And count1 = 0 Then
                            gvAllMasterInvoice.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
                        End If
                        If count > 0 And count1 > 0 Then
                            gvAllMasterInvoice.Rows(i).DefaultCellStyle.BackColor = Color.Yellow
                        End If

                    Next

                Next
                Label3.Visible = True
                Label5.Visible = True
                lbl_ReceivedPart.Visible = True
                lbl_ResivedDone.Visible = True

            Else

                Label3.Visible = False
                Label5.Visible = False
                lbl_ReceivedPart.Visible = False
                lbl_ResivedDone.Visible = False
            End If
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "Btn_ReceivablesSales_Click", ex, variables.User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Every row is saved on each click, not just edited ones. The multi-payment dialog opens only
    ''' for a row changed to type 8; an invoice already stored as type 8 keeps its split.
    ''' CheckMulti and that check must run before UpdatePayType because they read the stored type.
    ''' </summary>
    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        ' Nothing is saved until IsSaveOk is set by an edit ending in column 13.
        If IsSaveOk Then
            For i = 0 To gvAllMasterInvoice.Rows.Count - 1
                If gvAllMasterInvoice.Rows(i).Cells("Col_typPay").Value = 8 Then
                    If POSBuissnes.Invoice.GetPayType(gvAllMasterInvoice.Rows(i).Cells("Col_InvoiceNo").Value) <> 8 Then MultiPayments(gvAllMasterInvoice.Rows(i).Cells("Col_InvoiceNo").Value, gvAllMasterInvoice.Rows(i).Cells("Col_typPay").Value, gvAllMasterInvoice.Rows(i).Cells("Col_InvValue").Value)
                Else
                    CheckMulti(gvAllMasterInvoice.Rows(i).Cells("Col_InvoiceNo").Value)
                End If
                POSBuissnes.SalesReportMaker.UpdatePayType(gvAllMasterInvoice.Rows(i).Cells("Col_InvoiceNo").Value, gvAllMasterInvoice.Rows(i).Cells("Col_typPay").Value)
            Next


        End If

    End Sub

    ''' <summary>
    ''' Only edits that end in column index 13 enable saving.
    ''' </summary>
    Private Sub gvAllMasterInvoice_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles gvAllMasterInvoice.CellEndEdit
        If e.ColumnIndex = 13 Then
            IsSaveOk = True
        End If
    End Sub

    Private Sub gvAllMasterInvoice_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles gvAllMasterInvoice.CellMouseClick

        If gvAllMasterInvoice.Rows.Count > 0 Then
            lbl_address.Text = IIf(IsDBNull(gvAllMasterInvoice.CurrentRow.Cells("Col_Address").Value), "", gvAllMasterInvoice.CurrentRow.Cells("Col_Address").Value)
            lbl_phoneNo.Text = IIf(IsDBNull(gvAllMasterInvoice.CurrentRow.Cells("Col_PhoneNo").Value), "", gvAllMasterInvoice.CurrentRow.Cells("Col_PhoneNo").Value)

            ' A row with QR code text hides Btn_Update. This handler never shows it again.
            If IIf(IsDBNull(gvAllMasterInvoice.CurrentRow.Cells("Col_QrCode").Value), "", gvAllMasterInvoice.CurrentRow.Cells("Col_QrCode").Value) <> "" Then
                Btn_Update.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs on every cell format, so the address and phone labels always follow CurrentRow, even
    ''' when the change comes from the keyboard.
    ''' </summary>
    Private Sub gvAllMasterInvoice_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles gvAllMasterInvoice.CellFormatting
        If gvAllMasterInvoice.Rows.Count > 0 Then
            lbl_address.Text = IIf(IsDBNull(gvAllMasterInvoice.CurrentRow.Cells("Col_Address").Value), "", gvAllMasterInvoice.CurrentRow.Cells("Col_Address").Value)
            lbl_phoneNo.Text = IIf(IsDBNull(gvAllMasterInvoice.CurrentRow.Cells("Col_PhoneNo").Value), "", gvAllMasterInvoice.CurrentRow.Cells("Col_PhoneNo").Value)

        End If
    End Sub


    Private Sub Btn_Deleviry_Click(sender As Object, e As EventArgs) Handles Btn_Deleviry.Click
        Try
            PrintTheLastInvoice(nR_ID, False)
        Catch ex As Exception
            Call ErrorCs.Log_Error(Me.Name, "Btn_Deleviry_Click", ex, variables.User_ID)
        End Try
    End Sub
    ''' <summary>
    ''' The untyped parameters are passed as they are. Any failure is shown in a message box rather
    ''' than logged.
    ''' </summary>
    Sub PrintTheLastInvoice(ByVal R_ID, ByVal CloseTable)
        Try
            PrintCrystalReport.PrintTheLastInvoiceBySetting(False, CB_InvPrintA4.Checked, PosNo, True, R_ID, CloseTable, CompanyIncludeTax, False, dTotalPrice, False, "", 0, -1)
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Only records the current invoice in invoiceNo for the opening form to read.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Update.Click
        If gvAllMasterInvoice.Rows.Count = 0 Then Exit Sub
        invoiceNo = gvAllMasterInvoice.CurrentRow.Cells("Col_InvoiceNo").Value

    End Sub
    ''' <summary>
    ''' Both properties are read by the opening form after this one closes.
    ''' </summary>
    Public Property invoiceNo() As Integer = 0
    Public Property ChangeQtyWhenUpdate() As Boolean = False
    Private Sub MultiPayments(ByVal InvNo As Integer, ByVal PayType As Integer, ByVal InvValue As Double)
        ' The split dialog checks its parts against the invoice's value.
        Dim Frm As New Frm_MultiPayment2(0, 0, 0, 0, False, InvValue)
        Frm.ShowDialog()

        ' An empty split adds nothing, but the save loop still stores type 8 afterwards.
        If Frm.DtmultiPayment.Rows.Count = 0 Then
            Exit Sub
        End If
        POSBuissnes.Rest.AddNew_MultiPayments(PayType, InvNo, Frm.DtmultiPayment, CompID, -1, LocalBranchNo)
    End Sub
    ''' <summary>
    ''' Removes the stored split whenever the invoice's stored type is 8. The save loop calls it for
    ''' rows whose grid type is no longer 8.
    ''' </summary>
    Private Sub CheckMulti(ByVal InvNo As Integer)
        If POSBuissnes.Invoice.GetPayType(InvNo) = 8 Then
            POSBuissnes.Rest.DeleteMultiPayment(InvNo, CompID, LocalBranchNo)
        End If
    End Sub
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Btn_Update.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            ' Converting the key code gives the key's character for letter and top-row digit keys,
            ' for example 1, 2, 3 gives "123", and Back starts over.
            keyDownStrting += Convert.ToChar(e.KeyCode)
        End If
    End Sub

    Private Sub Btn_Exit_Click(sender As Object, e As EventArgs) Handles Btn_Exit1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyCode 8 is Back, which clears the typed text. With a save password "12", the keys 1, 2 and
    ''' 3 first hide both buttons, then show Btn_Save, then hide both again, because the text is
    ''' never cleared after a match.
    ''' </summary>
    Private Sub btn_PrintSelectedInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_PrintSelectedInvoice.KeyDown
        If e.KeyCode = 8 Then
            keyDownStrting = ""
        Else
            keyDownStrting += Convert.ToChar(e.KeyCode)
        End If

        ' The save password is checked before the update password, so if both are equal only
        ' Btn_Save is shown.
        If keyDownStrting.Trim = PasswordSaveInv And keyDownStrting.Trim <> "" Then
            Btn_Save.Visible = True
            Btn_Update.Visible = False
        ElseIf keyDownStrting.Trim = PasswordUpdateInv And keyDownStrting.Trim <> "" Then
            If Not stSetting.TransferToTax Then
                Btn_Update.Visible = True
            End If
            chk_changeQty.Visible = True
            Btn_Save.Visible = False
        Else
            Btn_Save.Visible = False
            Btn_Update.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Exposes the checkbox state to the opening form through ChangeQtyWhenUpdate.
    ''' </summary>
    Private Sub chk_changeQty_Click(sender As Object, e As EventArgs) Handles chk_changeQty.Click
        ChangeQtyWhenUpdate = chk_changeQty.Checked
    End Sub

    Private Sub btn_ChangeVisa_Click(sender As Object, e As EventArgs) Handles btn_ChangeVisa.Click
        If (gvAllMasterInvoice.Rows.Count <> 0) Then
            Dim msg As String = SharedFunction.ChangeMessages("DoyouwantchangeToVisa")
            Dim result As String = MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MASS POS")
            If result = vbYes Then
                Dim second As Integer = 0
                second = POSBuissnes.Invoice.ChangeInvoiceToVisa(gvAllMasterInvoice.CurrentRow.Cells("Col_InvoiceNo").Value)
                ' A return value of 0 means the change failed and a message is shown. Any other
                ' value is taken as success.
                If second = 0 Then
                    Dim frmLoad As New frm_Msg(SharedFunction.ChangeMessages("Faildupdatedcreditcards"), False, 0)
                    frmLoad.ShowDialog()

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints a proforma for the hold stored by the last click whose phone was "0". A customer
    ''' TaxType of 2 prints it as tax-free.
    ''' </summary>
    Private Sub btn_PrintProfoma_Click(sender As Object, e As EventArgs) Handles btn_PrintProfoma.Click

        Dim isEBTCustomer As DataTable
        Dim IsTaxFreeCustomer As Boolean = False
        Try
            isEBTCustomer = Customer.CheckIfTaxFreeOrEBTTheCustomer(_CustId, CompID, LocalBranchNo)
            If isEBTCustomer.Rows(0)("TaxType") = 2 Then
                IsTaxFreeCustomer = True

            End If

            ' Hold numbers below 1000 print nothing.
            If _holdNo >= 1000 Then

                Dim dtCart As New DataTable
                dtCart = Hold_Table.Get_SlaveTableByHoldNo(_holdNo)
                Dim InsertData As Boolean = False
                ' The hold's cart lines are copied into the pre-invoice tables. Only a successful
                ' insert leads to printing and then deleting the proforma master.
                InsertData = POSBuissnes.PreSalesInvoice.InsertDataFromSlaveTableToPreInvoice(dtCart)
                If InsertData Then

                    POSBuissnes.PrintCrystalReport.PrintOrder_PriceWithoutTDSPre(LetterInTheHold, _holdNo, CompanyIncludeTax, IsTaxFreeCustomer, 0)

                    POSBuissnes.PreSalesInvoice.DeleteProformaMastaer()
                End If

            End If
        Catch ex As Exception
            ' Errors are only written to the debug output, so the user sees no message.
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Together with the handler on CB_InvPrintA4, keeps at most one A4 layout checked.
    ''' </summary>
    Private Sub CB_InvPrintCustomizedA4_CheckedChanged(sender As Object, e As EventArgs) Handles CB_InvPrintCustomizedA4.CheckedChanged
        If CB_InvPrintCustomizedA4.Checked Then
            CB_InvPrintA4.Checked = False
        End If
    End Sub
End Class
