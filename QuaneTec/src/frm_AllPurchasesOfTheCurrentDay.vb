''' <summary>
''' Lists the day's master purchase records, as returned by the business layer, in a grid with their
''' count, and prints the current row's purchase in a report viewer. Loading applies the language
''' settings before filling the grid. Cell clicks and arrow and page keys keep SelectedRowIndex and
''' SlavePur_No in step with the grid. F3 from the form or the grid starts printing, and Escape or
''' the exit button closes the form. Printing takes the purchase number from the grid's current row,
''' not from the tracked fields.
''' </summary>
Public Class frm_AllPurchasesOfTheCurrentDay
    Dim dtSlavePur As DataTable
    Dim SlavePur_No As Integer = 0
    Dim SlavePur_DateTimeOfSell As String = ""
    Dim dtAllMasterPurchases As New DataTable
    Dim SelectedRowIndex As Integer = -1

    Public Property DtSlave As DataTable = New DataTable
    Public Sub New()

        ' Called before InitializeComponent, so its effect is in place when the designer builds
        ' the controls.
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmAllPurchasesOfTheCurrentDay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(gvAllMasterPurchases)
        FillGV_AllMasterPurchases()
        If gvAllMasterPurchases.RowCount > 0 Then SelectedRowIndex = 1

    End Sub


    Private Sub frmAllPurchasesOfTheCurrentDay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F3 Then
            If SelectedRowIndex <> 0 Then
                Call btnPrintSelectedInvoice_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub gvAllMasterPurchases_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvAllMasterPurchases.CellClick
        ' Header clicks give a RowIndex of -1; these clear the selection instead of reading
        ' Rows(-1), which would throw.
        If e.RowIndex <> -1 Then
            ' Uses the grid row index directly as the DataTable row index, so it relies on grid
            ' rows matching table rows in order.
            SlavePur_No = dtAllMasterPurchases.Rows(e.RowIndex)("Purchase_No")
            SelectedRowIndex = e.RowIndex
        Else
            SelectedRowIndex = -1
        End If
    End Sub

    Private Sub gvAllMasterPurchases_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvAllMasterPurchases.CellContentClick

    End Sub
    Private Sub gvAllMasterPurchases_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvAllMasterPurchases.KeyUp
        If gvAllMasterPurchases.Rows.Count > 1 Then
            If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.PageUp Then
                If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
                    ' Keeps the index within range: with 5 rows, Down at index 4 stays at 4.
                    If SelectedRowIndex < gvAllMasterPurchases.Rows.Count - 1 Then
                        SelectedRowIndex += 1
                    End If
                End If
                If e.KeyCode = Keys.Up Then
                    If SelectedRowIndex <> 0 Then
                        SelectedRowIndex -= 1
                    End If
                End If
                If e.KeyCode = Keys.PageUp Then SelectedRowIndex = 0
                If e.KeyCode = Keys.PageDown Then SelectedRowIndex = gvAllMasterPurchases.Rows.Count - 1


                If SelectedRowIndex > -1 AndAlso SelectedRowIndex < gvAllMasterPurchases.Rows.Count Then
                    ' Reads the purchase number from the grid's CurrentRow, because KeyUp fires
                    ' after the grid has already moved its current row.
                    SlavePur_No = dtAllMasterPurchases.Rows(gvAllMasterPurchases.CurrentRow.Index)("Purchase_No")
                End If
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            If SelectedRowIndex <> 0 Then
                Call btnPrintSelectedInvoice_Click(sender, e)
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub btnPrintSelectedInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PrintSelectedInvoice.Click

        ' With an empty grid there is no current row, so the handler stops before reading
        ' Col_PurchaseNo.
        If gvAllMasterPurchases.CurrentRow Is Nothing Then Exit Sub

        Dim dtAllMasterPur As DataTable = POSBuissnes.Purchase.PrintPurchases(CInt(gvAllMasterPurchases.CurrentRow.Cells("Col_PurchaseNo").Value))

        If gvAllMasterPurchases.Rows.Count > 0 Then
            Dim RepView As New frmCrystal_ReportsViewer
            If SalePriceType = 1 Then
                RepView.r = POSBuissnes.PrintCrystalReport.FillTheCrystal_PurchaseRpt(dtAllMasterPur)
            Else
                RepView.r = POSBuissnes.PrintCrystalReport.FillTheCrystal_PurchaseRpt(dtAllMasterPur)
            End If
            ' ShowDialog blocks until the viewer closes; only then is it disposed.
            RepView.ShowDialog()
            RepView.Dispose()
        End If

    End Sub
    Private Sub btnExist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exist.Click
        Me.Close()
    End Sub
    Public Sub FillGV_AllMasterPurchases()

        Me.dtAllMasterPurchases = New DataTable
        ' Replaces the new table with the business layer's table. The grid binds to this same
        ' object, so the row lookups in CellClick and KeyUp index into what is displayed.
        Me.dtAllMasterPurchases = POSBuissnes.Purchase.dtAllMasterPurchasess

        Me.gvAllMasterPurchases.DataSource = Me.dtAllMasterPurchases

        Me.lblTotalNumberOfPurchases.Text = Me.dtAllMasterPurchases.Rows.Count

        Me.lblTotalNumberOfPurchases.Text = Me.dtAllMasterPurchases.Rows.Count
    End Sub
End Class
