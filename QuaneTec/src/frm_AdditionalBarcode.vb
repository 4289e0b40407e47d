''' <summary>
''' Keeps the list of additional barcodes for the product in MainBarcode at one branch, shown in
''' gvAdditional and mirrored in the shared gModule.AddBarcode_Arr. On load the grid is filled from
''' that array if it has entries, and otherwise from the database list, which also seeds the array.
''' New codes come from the add button, the Enter key or a 13-character entry, and
''' AddAdditionalBarcode checks each one before it goes into the grid. Removing rows deletes them in
''' the database at once, while additions live only in the array, which is rebuilt from the grid on
''' save and on closing. MainBarcode must be set before the form loads.
''' </summary>
Public Class frm_AdditionalBarcode
    Public Sub New(ByVal _BranchNo As Integer)

        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()

        InitializeComponent()

        ' The branch of the list: loading, the lookup and delete all take it.
        BranchNo = _BranchNo

    End Sub

    ''' <summary>
    ''' Filled only when the shared array is empty at load.
    ''' </summary>
    Dim dtInformationProdect As New DataTable
    Public dtSave As New DataTable
    Public [Type] As Boolean = False
    Public MainBarcode As String = ""
    Dim BranchNo As Integer
    Dim main_barcode As New DataTable
    Private Sub btn_testbarcode_Click(sender As Object, e As EventArgs) Handles btn_addAddBarcode.Click

        AddAdditionalBarcode()

    End Sub

    Private Sub btn_RemoveRows_Click(sender As Object, e As EventArgs) Handles btn_RemoveRows.Click
        ' The count is read once, and this loop only reads rows, so each index stays valid. Each
        ' selected row is deleted in the database, with one message per success.
        Dim rowCount As Integer = gvAdditional.Rows.Count

        For index As Integer = 0 To rowCount - 1

            If (gvAdditional.Rows(index).Selected()) Then
                If POSBuissnes.Product.DeleteAdditionalBarcode(gvAdditional.Rows(index).Cells("Col_AdditionalBarcode").Value.ToString, variables.CompID, BranchNo) Then
                    Dim msg As New frm_Msg((SharedFunction.ChangeMessages("DeleteAdditonal")) & " " & gvAdditional.Rows(index).Cells("Col_AdditionalBarcode").Value.ToString, False, 0)
                    msg.ShowDialog()
                    msg.Dispose()
                End If

            End If

        Next
        ' Rows leave the grid and the array only after the database loop, so the indexed loop
        ' above never sees a shrinking row list.
        For Each row As DataGridViewRow In gvAdditional.SelectedRows
            gModule.AddBarcode_Arr.Remove(row.Cells("Col_AdditionalBarcode").Value)
            gvAdditional.Rows.Remove(row)
        Next
    End Sub

    Private Sub frm_AdditionalBarcode_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The array is replaced, not cleared, so it matches the grid top to bottom.
        gModule.AddBarcode_Arr = New ArrayList
        For Each row As DataGridViewRow In gvAdditional.Rows
            gModule.AddBarcode_Arr.Add(row.Cells("Col_AdditionalBarcode").Value)
        Next
    End Sub

    Private Sub frm_AdditionalBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then AddAdditionalBarcode()
    End Sub

    Private Sub frm_AdditionalBarcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(gvAdditional)
        ' A non-empty array holds this session's edits and wins over the database. Insert(0)
        ' reverses order: an array of A, B shows B above A.
        If AddBarcode_Arr.Count > 0 Then
            For Each row In AddBarcode_Arr
                gvAdditional.Rows.Insert(0, row)
            Next
        Else
            dtInformationProdect = POSBuissnes.Product.GetListOfAdditionalBarcode(MainBarcode, CompID, BranchNo)
            For Each row In dtInformationProdect.Rows
                ' The database rows are also reversed in the grid, and each seeds the array.
                gvAdditional.Rows.Insert(0, row("additional_barcode"))
                AddBarcode_Arr.Add(row("additional_barcode"))
            Next
        End If
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_PayBack.Click
        ' This only updates the array; nothing is written to the database here.
        gModule.AddBarcode_Arr = New ArrayList
        For Each row As DataGridViewRow In gvAdditional.Rows
            gModule.AddBarcode_Arr.Add(row.Cells("Col_AdditionalBarcode").Value)
        Next
        Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseClickSaveAndNext"), False, 0)
        msg.ShowDialog()
        msg.Dispose()
        Me.Close()
    End Sub


    Private Sub txtBarcod_TextChanged(sender As Object, e As EventArgs) Handles txtBarcod.TextChanged
        ' A 13-character entry is added without pressing Enter.
        If txtBarcod.Text.Length = 13 Then
            AddAdditionalBarcode()
        End If
    End Sub
    Private Sub AddAdditionalBarcode()
        Dim bl_GridTakeBarcode As Boolean = False
        If txtBarcod.Text.Trim = MainBarcode Then
            bl_GridTakeBarcode = True
        End If
        If bl_GridTakeBarcode = False Then
            For Each row As DataGridViewRow In gvAdditional.Rows
                ' Empty text also sets the flag, so the database lookup is skipped; the empty case
                ' is reported below.
                If row.Cells("Col_AdditionalBarcode").Value = txtBarcod.Text.Trim Or txtBarcod.Text = "" Then
                    bl_GridTakeBarcode = True
                    Exit For
                End If
            Next
        End If
        If bl_GridTakeBarcode = False Then
            Dim dt As New DataTable
            ' Any row returned means the code is already in use for this company and branch.
            dt = POSBuissnes.Product.TestAdditionalCode(txtBarcod.Text.Trim, variables.CompID, BranchNo)
            If dt.Rows.Count > 0 Then
                bl_GridTakeBarcode = True
            End If
        End If
        ' An empty entry gets its own message and returns before the text is cleared.
        If txtBarcod.Text.Trim = "" Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseAddAddiBarcode"), False, 0)
            msg.ShowDialog()
            msg.Dispose()
            Return
        End If
        If bl_GridTakeBarcode = False Then
            ' The new code goes into the grid only; the array picks it up on save or close.
            gvAdditional.Rows.Insert(0, txtBarcod.Text.Trim)

        Else
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("ThisBarcodeUsedBefore"), False, 0)
            msg.ShowDialog()
            msg.Dispose()
        End If
        ' Cleared after both outcomes, so the next scan starts from an empty box.
        txtBarcod.Text = ""
    End Sub
    Private Sub txtBarcod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcod.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtBarcod.Text.Trim = "" Then
                Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseAddAddiBarcode"), False, 0)
                msg.ShowDialog()
                msg.Dispose()
                Return
            End If
            AddAdditionalBarcode()
        End If
    End Sub
End Class
