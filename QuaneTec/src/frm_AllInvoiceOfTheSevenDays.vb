' A modal picker that lists the invoices sold at the local branch over the last
' modGame.ReturnNoDays days and lets the user choose one. The choice goes back to the caller
' through SelectedInvoice, SelectedPos and StoreNo, with DialogResult OK. Row clicks, arrow keys
' and selection changes keep SlaveInv_No and SelectedPos in step with the chosen row. The refund
' mode lives in ReturnCash and ReturnPoins, which two mutually exclusive checkboxes drive. Rows
' whose Col_CustName is a cash, visa or EBT label force cash and hide the points option; other
' rows take their default from setting 261 and modGame.ActiveSalesPoints.
Imports System.Linq
Imports System.Web
Imports POSBuissnes

Public Class frm_AllInvoiceOfTheSevenDays
    Dim dtSlaveInv As DataTable
    ''' <summary>
    ''' Invoice number of the most recently chosen row. The fill, click, key and select handlers all
    ''' set it.
    ''' </summary>
    Dim SlaveInv_No As Integer = 0
    Dim SlaveInv_DateTimeOfSell As String = ""
    Dim dtAllMasterInvoice As New DataTable
    ''' <summary>
    ''' -1 means no row is chosen, and F3 then does nothing. A header click also resets it to -1.
    ''' </summary>
    Dim SelectedRowIndex As Integer = -1
    ''' <summary>
    ''' Results the caller reads after the dialog closes; only the select handler sets
    ''' SelectedInvoice.
    ''' </summary>
    Public SelectedInvoice As Integer
    Public SelectedPos As Integer
    ''' <summary>
    ''' Stays -1 until a row click or the select button reads a store number from the grid.
    ''' </summary>
    Public Property StoreNo As Integer = -1
    ''' <summary>
    ''' Passed to the invoice query on every refill.
    ''' </summary>
    Public Property CustomerID As Integer = -1
    ''' <summary>
    ''' Refund mode flags. The checkbox handlers keep them opposite whenever a box becomes checked.
    ''' </summary>
    Public ReturnCash As Boolean = False
    Public ReturnPoins As Boolean = False
    ''' <summary>
    ''' Set True once a cash, visa or EBT row has been examined. Load checks it so it doesn't switch
    ''' such a row to points.
    ''' </summary>
    Dim SelectcashLoad As Boolean = False
    Public Sub New()

        ChangeLayoutLanguage() 'Arrage Form Disain(Left to right) If Arabic Version Selected
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Reads SelectedRows(0), so callers must make sure a row exists. Names are matched exactly,
    ''' only in the listed spellings. Setting Checked to a value it already holds raises no
    ''' CheckedChanged, so the flags are also set directly below.
    ''' </summary>
    Private Sub ShowOrHideBtnReturnPointsWithCash()
        Dim Row As DataGridViewRow = gvAllMasterInvoice.SelectedRows(0)
        If Row.Cells("Col_CustName").Value = "cash" OrElse Row.Cells("Col_CustName").Value = "Cash" OrElse Row.Cells("Col_CustName").Value = "visa" OrElse Row.Cells("Col_CustName").Value = "Visa" OrElse Row.Cells("Col_CustName").Value = "EBT" Then
            CB_ReturnPoints.Visible = False
            CB_ReturnCash.Checked = True
            SelectcashLoad = True
        Else
            CB_ReturnPoints.Visible = modGame.ActiveSalesPoints
            ' Setting 261 sets the default refund: when it reads False, cash is preselected,
            ' otherwise points, unless sales points are inactive.
            Dim SettingAll() As String = programsettings.GetAllSettings(modGame.PointNumber, variables.CompID, variables.LocalBranchNo)
            If SettingAll(261) = False OrElse modGame.ActiveSalesPoints = False Then
                CB_ReturnCash.Checked = True
                Me.ReturnCash = True
            Else
                CB_ReturnPoints.Checked = True
                Me.ReturnPoins = True

            End If

        End If

    End Sub
    Private Sub frmAllInvoiceOfTheSevenDays_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ChangeLanguageGrid(gvAllMasterInvoice)
        FillGV_AllMasterInvoice()
        ' With rows present, the index is set to something other than -1 so F3 works, and the
        ' refund defaults are applied for the selected row.
        If gvAllMasterInvoice.RowCount > 0 Then
            SelectedRowIndex = 1
            ShowOrHideBtnReturnPointsWithCash()

        End If
        ' With sales points off, both boxes are hidden, cash is forced, and the setting checks
        ' below are skipped.
        If modGame.ActiveSalesPoints = False Then
            Me.ReturnCash = True
            Me.ReturnPoins = False
            CB_ReturnCash.Visible = False
            CB_ReturnPoints.Visible = False
            Return
        End If


        Dim SettingAll() As String = programsettings.GetAllSettings(modGame.PointNumber, variables.CompID, variables.LocalBranchNo)
        ' Setting 261 reading False makes cash the default, and points are never preselected.
        If SettingAll(261) = False Then
            CB_ReturnCash.Checked = True
            Me.ReturnCash = True
            Return
        End If
        ' Points are preselected only if no cash-type row forced cash earlier in the load.
        If SelectcashLoad = False Then

            CB_ReturnPoints.Checked = True
            Me.ReturnPoins = True
        End If

    End Sub

    ''' <summary>
    ''' A header click gives RowIndex -1. The data is read from the table row bound to the clicked
    ''' grid row, so it matches whatever order the grid shows.
    ''' </summary>
    Private Sub gvAllMasterInvoice_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvAllMasterInvoice.CellClick
        If e.RowIndex <> -1 Then

            Dim ClickedRow As DataRow = CType(gvAllMasterInvoice.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            SlaveInv_No = ClickedRow.Item("Invoice_No")
            SelectedPos = ClickedRow.Item("point_No")
            ' StoreNo is updated here and by the select button, but not by keyboard moves.
            StoreNo = ClickedRow.Item("Store_No")
            SelectedRowIndex = e.RowIndex
            ShowOrHideBtnReturnPointsWithCash()
        Else
            SelectedRowIndex = -1
        End If
    End Sub


    ''' <summary>
    ''' KeyUp runs after the grid has already moved its current row, so the invoice values come from
    ''' CurrentRow. SelectedRowIndex is tracked separately by counting keys and is clamped to the
    ''' range 0 to Count-1. For example, with 5 rows and index 4, Down leaves it at 4, Prior sets 0
    ''' and Next sets 4.
    ''' </summary>
    Private Sub gvAllMasterInvoice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvAllMasterInvoice.KeyUp
        ' Navigation tracking runs only when there are at least two rows; Escape below closes the
        ' form regardless.
        If gvAllMasterInvoice.Rows.Count > 1 Then

            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Next OrElse e.KeyCode = Keys.Prior Then

                If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter Then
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
                If SelectedRowIndex > -1 AndAlso SelectedRowIndex < gvAllMasterInvoice.Rows.Count Then
                    SlaveInv_No = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row.Item("Invoice_No")
                    SelectedPos = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row.Item("point_No")


                End If

            End If
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke stores the text in the shared SalesReportMaker.CustInfo and reruns the
    ''' query. Errors are logged rather than shown.
    ''' </summary>
    Private Sub cmdCustumerName_TextChanged(sender As Object, e As EventArgs) Handles cmdCustumerName.TextChanged
        Try

            SalesReportMaker.CustInfo = Me.cmdCustumerName.Text
            FillGV_AllMasterInvoice()

        Catch ex As Exception

            ErrorCs.Log_Error(Me.Name, "cmdCustumerName_KeyDown", ex, variables.User_ID)
        End Try
    End Sub
    Private Sub cmdCustumerName_KeyDown(sender As Object, e As KeyEventArgs) Handles cmdCustumerName.KeyDown
        Try

            ' Enter refills the grid and selects the first row. With no rows, Rows(0) throws and
            ' the catch logs it.
            If e.KeyCode = Keys.Enter Then
                SalesReportMaker.CustInfo = Me.cmdCustumerName.Text
                FillGV_AllMasterInvoice()
                gvAllMasterInvoice.Rows(0).Selected = True
            End If

        Catch ex As Exception
            ErrorCs.Log_Error(Me.Name, "cmdCustumerName_KeyDown", ex, variables.User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the invoice detail form modally for the current row's Col_InvoiceNo, then returns to
    ''' this list.
    ''' </summary>
    Private Sub gvAllMasterInvoice_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gvAllMasterInvoice.CellMouseDoubleClick
        If gvAllMasterInvoice.Rows.Count > 0 Then
            Dim frm_ShowSelectedInv As New frm_SelectedInvoice(gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_InvoiceNo").Value)
            frm_ShowSelectedInv.ShowDialog()
        End If
    End Sub

    Private Sub frmAllInvoiceOfTheSevenDays_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F3 acts as the select button, but only once a row index has been set.
        If e.KeyCode = Keys.F3 Then
            If SelectedRowIndex <> -1 Then
                btnPrintSelectedInvoice_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same refund logic as ShowOrHideBtnReturnPointsWithCash, but it reads CurrentRow and also
    ''' accepts lowercase "ebt". The guard covers an empty grid or rebinding, when CurrentRow is
    ''' Nothing.
    ''' </summary>
    Private Sub gvAllMasterInvoice_SelectionChanged(sender As Object, e As EventArgs) Handles gvAllMasterInvoice.SelectionChanged
        If gvAllMasterInvoice.CurrentRow IsNot Nothing Then

            If gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_CustName").Value = "cash" OrElse _
                gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_CustName").Value = "Cash" OrElse _
                gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_CustName").Value = "visa" OrElse _
                gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_CustName").Value = "Visa" OrElse _
                gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_CustName").Value = "ebt" OrElse _
                gvAllMasterInvoice.Rows(gvAllMasterInvoice.CurrentRow.Index).Cells("Col_CustName").Value = "EBT" Then
                CB_ReturnPoints.Visible = False
                CB_ReturnCash.Checked = True
                SelectcashLoad = True
            Else
                CB_ReturnPoints.Visible = modGame.ActiveSalesPoints
                Dim SettingAll() As String = programsettings.GetAllSettings(modGame.PointNumber, variables.CompID, variables.LocalBranchNo)
                If SettingAll(261) = False OrElse modGame.ActiveSalesPoints = False Then
                    CB_ReturnCash.Checked = True
                    Me.ReturnCash = True
                Else

                    CB_ReturnPoints.Checked = True
                    Me.ReturnPoins = True

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking the box issues one dtGetSumData query per grid row and compares the first value of
    ''' table 0 with the first value of table 1. For example, 10 and 10 give red, 10 and 4 give
    ''' yellow, and a second value of 0 leaves the row uncoloured. Unchecking only hides the legend
    ''' labels and does not clear colours already set.
    ''' </summary>
    Private Sub CB_InvoiceStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_InvoiceStatus.CheckedChanged
        If CB_InvoiceStatus.Checked Then

            For rotInvStatus As Integer = 0 To gvAllMasterInvoice.Rows.Count - 1
                Dim ReturnInvoiceNumber As String = gvAllMasterInvoice.Rows(rotInvStatus).Cells("Col_InvoiceNo").Value
                Dim dt As DataSet = SalesReportMaker.dtGetSumData(ReturnInvoiceNumber)
                If dt.Tables(0).Rows(0).Item(0) = dt.Tables(1).Rows(0).Item(0) Then
                    'Red is Full Return
                    gvAllMasterInvoice.Rows(rotInvStatus).DefaultCellStyle.BackColor = Color.Red
                ElseIf dt.Tables(0).Rows(0).Item(0) <> dt.Tables(1).Rows(0).Item(0) And dt.Tables(1).Rows(0).Item(0) > 0 Then
                    'Yellow is Partial Return
                    gvAllMasterInvoice.Rows(rotInvStatus).DefaultCellStyle.BackColor = Color.Yellow

                End If
            Next
            lbl_ReturnInv.Visible = True
            Label2.Visible = True
            lbl_PartReturnInv.Visible = True
            Label4.Visible = True
        Else
            lbl_ReturnInv.Visible = False
            Label2.Visible = False
            lbl_PartReturnInv.Visible = False
            Label4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' SelectedInvoice, SelectedPos and StoreNo all come from the current row. Setting
    ''' DialogResult closes the modal dialog.
    ''' </summary>
    Private Sub btnPrintSelectedInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SelectedRetInvoice.Click
        ' With an empty grid nothing happens and the dialog stays open. StoreNo is read from the
        ' visible cell, while the invoice and point come from the bound row.
        If gvAllMasterInvoice.Rows.Count > 0 Then
            StoreNo = gvAllMasterInvoice.CurrentRow.Cells("Col_StoreNo").Value
            Dim CurrentInv As DataRow = CType(gvAllMasterInvoice.CurrentRow.DataBoundItem, DataRowView).Row
            SlaveInv_No = CurrentInv.Item("Invoice_No")
            SelectedPos = CurrentInv.Item("point_No")
            SelectedInvoice = SlaveInv_No
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Closing a modal form without setting DialogResult reports Cancel, so the caller does not act
    ''' on any selection.
    ''' </summary>
    Private Sub btnExist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exist.Click
        Me.Close()
    End Sub

#Region "Fill GridView Function"

    ''' <summary>
    ''' Queries from today minus ReturnNoDays through today, using dates without times and sorted by
    ''' Invoice_No. For example, a ReturnNoDays of 7 covers the seven previous days plus today. The
    ''' remaining positional arguments are passed as the query expects. CustomerID and the local
    ''' branch narrow the result.
    ''' </summary>
    Public Sub FillGV_AllMasterInvoice()

        modGame.ReturnNoDays = modGame.ReturnNoDays
        dtAllMasterInvoice = New DataTable
        dtAllMasterInvoice = SalesReportMaker.dtAllMasterInvoicesReturns(True, DateAdd(DateInterval.Day, -(modGame.ReturnNoDays), Date.Now.Date), Date.Now.Date, ":", ":", -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, "Invoice_No", "", 0, -1, CustomerID, variables.LocalBranchNo)
        gvAllMasterInvoice.DataSource = dtAllMasterInvoice
        ' The count label reflects the rows returned, including zero.
        lbl_NumberOfInvoice.Text = dtAllMasterInvoice.Rows.Count

        ' Preselects the first row and primes the selection fields from it, so the select button
        ' works without a click. DataRow lookup by name ignores case when only one column matches,
        ' so Point_No and point_No name the same column.
        If dtAllMasterInvoice.Rows.Count > 0 Then
            gvAllMasterInvoice.Rows(0).Selected = True
            SlaveInv_No = dtAllMasterInvoice.Rows(0).Item("Invoice_No")
            SelectedPos = dtAllMasterInvoice.Rows(0).Item("Point_No")
            SlaveInv_DateTimeOfSell = dtAllMasterInvoice.Rows(0).Item("Sell_Date") & " " & dtAllMasterInvoice.Rows(0).Item("Sell_Time")
        End If


    End Sub


#End Region

    ''' <summary>
    ''' Checking one box unchecks the other. That box's handler ignores the uncheck, so the two
    ''' handlers cannot loop. Directly unchecking a box leaves the flags unchanged.
    ''' </summary>
    Private Sub CB_ReturnCash_CheckedChanged(sender As Object, e As EventArgs) Handles CB_ReturnCash.CheckedChanged
        If CB_ReturnCash.Checked Then
            CB_ReturnPoints.Checked = False

            ReturnCash = True
            ReturnPoins = False
            CB_ReturnCash.BackColor = Color.Green
            CB_ReturnPoints.BackColor = Color.White

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the cash handler: the points flag and the green highlight follow whichever box was
    ''' checked last.
    ''' </summary>
    Private Sub CB_ReturnPoints_CheckedChanged(sender As Object, e As EventArgs) Handles CB_ReturnPoints.CheckedChanged
        If CB_ReturnPoints.Checked Then
            CB_ReturnCash.Checked = False

            ReturnPoins = True
            ReturnCash = False
            CB_ReturnCash.BackColor = Color.White
            CB_ReturnPoints.BackColor = Color.Green

        End If
    End Sub

End Class
