' Lets the user find a master purchase by typing text, choose one of the matching rows, and hand
' its first column back to the caller. Every edit of the search box re-queries
' Purchase.dtMasterPurchasess and rebinds the grid. Enter, a double-click or Return in the grid
' stores column 0 of the chosen row in sBarcode, sets isDoneAndSave and closes the form. The
' caller reads those two fields after the form closes. Escape closes the form without setting
' them.
Imports POSBuissnes

Public Class frm_SearchPurcahses
    ''' <summary>
    ''' Last query result and the grid's DataSource, so grid row indexes are used directly as row
    ''' indexes here.
    ''' </summary>
    Dim dtAllItemInformationByName As DataTable = New DataTable
    ''' <summary>
    ''' Row picked by a click or by navigation keys; a header click sets it to -1, which the accept
    ''' paths check before reading a row.
    ''' </summary>
    Dim SelectedRowIndex As Integer = 0
    Public sBarcode As String = ""
    Public isDoneAndSave As Boolean = False
    Private Sub tbItemName_TextChanged(sender As Object, e As EventArgs) Handles tbItemName.TextChanged
        Dim whereCondtion As String = ""
        If (tbItemName.Text.Trim() <> "") Then
            ' The three fields are concatenated before the LIKE, so a match can span them:
            ' purchase 5 with supplier "Ali" gives "5Ali", which the text "5A" matches. Single
            ' quotes are doubled so the typed text stays inside the SQL literal.
            whereCondtion = " WHERE CONVERT(Varchar(8),MasterPurchase.Purchase_No) + ISNULL(Suppliers.Sup_Name ,'') + CONVERT(VARCHAR(10),MasterPurchase.Paid_Value) Like '%" & tbItemName.Text.Replace("'", "''") & "%'"
        End If
        dtAllItemInformationByName = Purchase.dtMasterPurchasess(whereCondtion)
        GV_AllMasterPurchases.DataSource = dtAllItemInformationByName
    End Sub

    Private Sub frm_SearchPurcahses_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        tbItemName.Focus()
    End Sub

    Private Sub tbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles tbItemName.KeyUp
        ' Enter here accepts only when the filter has narrowed the grid to exactly one row.
        If (e.KeyCode = Keys.Enter AndAlso GV_AllMasterPurchases.Rows.Count = 1) Then
            sBarcode = dtAllItemInformationByName.Rows(0)(0)
            isDoneAndSave = True
            Me.Close()
        ElseIf (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Setting Text after InitializeComponent raises TextChanged, so the grid opens already
    ''' filtered by ConditionText, and the caret goes to the end of the text.
    ''' </summary>
    Sub New(Optional ConditionText As String = "")
        ChangeLayoutLanguage()
        InitializeComponent()
        tbItemName.Text = ConditionText
        tbItemName.Select(tbItemName.Text.Length, 0)
    End Sub

    Private Sub gvAllMasterPurchases_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GV_AllMasterPurchases.CellClick
        SelectedRowIndex = e.RowIndex
    End Sub

    Private Sub gvAllMasterPurchases_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GV_AllMasterPurchases.CellDoubleClick
        If (SelectedRowIndex = -1) Then Return
        sBarcode = dtAllItemInformationByName.Rows(SelectedRowIndex)(0)
        isDoneAndSave = True
        Me.Close()
    End Sub

    Private Sub gvAllMasterPurchases_KeyUp(sender As Object, e As KeyEventArgs) Handles GV_AllMasterPurchases.KeyUp
        ' With one row or fewer, navigation and Return are ignored here.
        If (GV_AllMasterPurchases.Rows.Count <= 1) Then Return
        If Not (e.KeyCode = Keys.Down _
                OrElse e.KeyCode = Keys.Up _
                OrElse e.KeyCode = Keys.Return _
                OrElse e.KeyCode = Keys.PageDown _
                OrElse e.KeyCode = Keys.PageUp) Then
            Return
        End If
        If (e.KeyCode = Keys.Down) Then
            ' The index is clamped to the last row: with 5 rows it stays at 4.
            If SelectedRowIndex < GV_AllMasterPurchases.Rows.Count - 1 Then SelectedRowIndex += 1
        End If
        If (e.KeyCode = Keys.Up) Then
            If Not SelectedRowIndex = 0 Then SelectedRowIndex -= 1
        End If
        If (e.KeyCode = Keys.PageUp) Then
            SelectedRowIndex = 0
        End If
        If (e.KeyCode = Keys.PageDown) Then
            SelectedRowIndex = GV_AllMasterPurchases.Rows.Count - 1
        End If
        If (e.KeyCode = Keys.Return) Then
            If (SelectedRowIndex = -1) Then Return
            ' SuppressKeyPress stops the grid from handling Return itself.
            e.SuppressKeyPress = True
            sBarcode = dtAllItemInformationByName.Rows(SelectedRowIndex)(0)
            isDoneAndSave = True
            Me.Close()
        End If
    End Sub

    Private Sub tbItemName_KeyDown(sender As Object, e As KeyEventArgs) Handles tbItemName.KeyDown
        If e.KeyData = Keys.Enter Then
            ' An empty result leaves the form open; otherwise the grid's current row is returned.
            If GV_AllMasterPurchases.Rows.Count > 0 Then
                GV_AllMasterPurchases.Rows(0).Selected = True
                sBarcode = dtAllItemInformationByName.Rows(GV_AllMasterPurchases.CurrentRow.Index)(0)
                isDoneAndSave = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub gvAllMasterPurchases_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_AllMasterPurchases.KeyDown
        If e.KeyData = Keys.Enter Then
            sBarcode = dtAllItemInformationByName.Rows(GV_AllMasterPurchases.CurrentRow.Index)(0)
            isDoneAndSave = True
            Me.Close()
        End If
    End Sub

    Private Sub frm_SearchPurcahses_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ChangeLanguageGrid(GV_AllMasterPurchases)
    End Sub
End Class
