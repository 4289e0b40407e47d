' Moves product quantities from one store to another. Loading the form lists the source stores.
' Committing a source fills the destination list with the other stores and loads the source's
' stock into the grid through FillGrid. The user enters a moving quantity per row, or ticks
' select-all to copy every current quantity. Rows that exceed stock are warned about and painted
' red. Saving checks both stores and every row, then posts each positive quantity through
' UpdateQtyAndCostProduct and reloads the grid.
Imports POSBuissnes

Public Class frm_MoveQuantity
    Public Sub New()

        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Store names come from the Arabic or English column, depending on the interface language.
    ''' </summary>
    Private Sub frmMoveQuantity_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(gvInventoryProduct)

        cmbFromStore.DataSource = Store.GetAll_StoreInformations(variables.CompID, variables.LocalBranchNo).Tables(0)
        If InterfaceArabic = InterfaceLanguage Then
            cmbFromStore.DisplayMember = "Store_AName"
        Else
            cmbFromStore.DisplayMember = "Store_EName"
        End If
        cmbFromStore.ValueMember = "Store_ID"
        ' Clearing the selection means no source is committed yet, so saving is refused until the
        ' user picks a store.
        cmbFromStore.SelectedIndex = -1
        Dim screenRect As Rectangle = Screen.FromControl(Me).WorkingArea
        ' Centres the form on its screen's working area; for example, a height of 1000 and a form
        ' of 400 gives a top of 300.
        Me.Top = screenRect.Top + CInt(screenRect.Height / 2 - Me.Height / 2)
        Me.Left = screenRect.Left + CInt(screenRect.Width / 2 - Me.Width / 2)
        ' When the auto-repair flag is set, the form is pinned to the top edge and keeps its
        ' horizontal position.
        If (bSysIsAutoRepair = True) Then
            StartPosition = FormStartPosition.Manual
            Location = New Point(Location.X, 0)
        End If
    End Sub

    Private Sub frmMoveQuantity_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub cmbFromStore_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFromStore.SelectionChangeCommitted
        If Not (cmbFromStore.SelectedIndex < 0) Then
            ' The destination list excludes the chosen source, so a store cannot transfer to
            ' itself.
            Dim dt As DataTable = Store.SelectAllStoreWithOutSelected(cmbFromStore.SelectedValue)
            If InterfaceArabic = InterfaceLanguage Then
                cmbToStore.DisplayMember = "Store_AName"
            Else
                cmbToStore.DisplayMember = "Store_EName"
            End If
            cmbToStore.ValueMember = "Store_ID"

            ' If no other store exists, a single placeholder row with Store_ID -1 keeps the list
            ' from being empty; saving rejects that value.
            If dt.Rows.Count = 0 Then
                Dim _newRow As DataRow = dt.NewRow()
                _newRow.Item("Store_AName") = "لم يتم تعريف مستودعات"
                _newRow.Item("Store_EName") = "stores are not definition"
                _newRow.Item("Store_ID") = "-1"
                dt.Rows.InsertAt(_newRow, 0)

            End If
            cmbToStore.DataSource = dt
        End If

        ' Runs even when no source index is selected, so the grid reloads on every commit.
        FillGrid()
    End Sub

    ''' <summary>
    ''' Checking copies each row's current quantity into its moving quantity and locks the column.
    ''' Unchecking only unlocks the column and keeps the copied values.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles CB_TransSelectAll.CheckedChanged
        If gvInventoryProduct.RowCount <= 0 Then
            Return
        End If
        If CB_TransSelectAll.Checked = True Then
            For i As Integer = 0 To gvInventoryProduct.RowCount - 1
                gvInventoryProduct("Col_MovingQuantity", i).Value = gvInventoryProduct("Col_CurrentQty", i).Value
            Next
            gvInventoryProduct.Columns("Col_MovingQuantity").ReadOnly = True
        Else
            gvInventoryProduct.Columns("Col_MovingQuantity").ReadOnly = False
        End If
    End Sub

    Private Sub gvInventoryProduct_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles gvInventoryProduct.CellEndEdit
        ' This is only a warning, and the entered value stays in the cell; the save handler checks
        ' it again before posting.
        If Val(gvInventoryProduct.Item("Col_MovingQuantity", e.RowIndex).Value) > Val(gvInventoryProduct.Item("Col_CurrentQty", e.RowIndex).Value) Then
            Using Msg As New frm_Msg(SharedFunction.ChangeMessages("Quantitytobetransferredisgreaterthantheavailablequantity"), False, 0)
                Msg.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub gvInventoryProduct_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles gvInventoryProduct.RowPostPaint
        If e.RowIndex >= gvInventoryProduct.Rows.Count Then
            Return
        End If

        Dim row As DataGridViewRow = gvInventoryProduct.Rows(e.RowIndex)
        ' Uses the same comparison as the edit check to paint over-quantity cells red; Color.Empty
        ' restores the default style.
        If Val(row.Cells("Col_MovingQuantity").Value.ToString()) > Val(row.Cells("Col_CurrentQty").Value.ToString()) Then
            row.Cells("Col_MovingQuantity").Style.BackColor = Color.Red
        Else
            row.Cells("Col_MovingQuantity").Style.BackColor = Color.Empty
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the stock of the current source store; on failure the grid is cleared
    ''' and the error text is shown.
    ''' </summary>
    Private Sub FillGrid()
        Try
            Dim DT As DataTable = Product.SelectQtyFromStore(cmbFromStore.SelectedValue)
            gvInventoryProduct.DataSource = DT
        Catch ex As Exception
            gvInventoryProduct.DataSource = Nothing
            Using Msg As New frm_Msg(ex.Message, False, 0)
                Msg.ShowDialog()
            End Using
        End Try
    End Sub

    Private Sub btnMoveQty_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If cmbFromStore.SelectedIndex < 0 Then
            Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("SelectStore"), False, 0)
            Msg.ShowDialog()
            Exit Sub
        End If
        ' Catches the placeholder row added when no other store exists.
        If cmbToStore.SelectedValue = -1 Then
            Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("SelectStore"), False, 0)
            Msg.ShowDialog()
            Exit Sub
        End If

        ' The whole grid is checked before anything is posted, so a single over-quantity row
        ' blocks the entire transfer.
        For i As Integer = 0 To gvInventoryProduct.RowCount - 1
            If Val(gvInventoryProduct.Item("Col_MovingQuantity", i).Value) > Val(gvInventoryProduct.Item("Col_CurrentQty", i).Value) Then
                Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("SomsItemsquantitytobetransferredisgreaterthantheavailablequantity"), False, 0)
                Msg.ShowDialog()
                Exit Sub
            End If
        Next

        If gvInventoryProduct.RowCount > 0 Then
            Try
                For i As Integer = 0 To gvInventoryProduct.RowCount - 1
                    ' Rows whose moving quantity is zero or blank are skipped; a row moving "5" of
                    ' "10" posts 5 from the source to the destination.
                    If Val(gvInventoryProduct.Rows(i).Cells("Col_MovingQuantity").Value.ToString()) > 0 Then
                        POSBuissnes.Product.UpdateQtyAndCostProduct(gvInventoryProduct.Rows(i).Cells("Col_Barcode").Value.ToString(), Val(gvInventoryProduct.Rows(i).Cells("Col_MovingQuantity").Value.ToString()), cmbFromStore.SelectedValue, cmbToStore.SelectedValue, CompID, LocalBranchNo)
                    End If
                Next

            Catch ex As Exception
                ' Rows before the failing one have already been posted, so the grid is reloaded to
                ' show the real quantities.
                Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("Transfernotsuccessfullyforallitems"), False, 0)
                Msg.ShowDialog()
                FillGrid()
                Exit Sub
            End Try

            Dim SuccessMsg As New frm_Msg(SharedFunction.ChangeMessages("TransferSuccessfully"), False, 0)
            SuccessMsg.ShowDialog()

            ' Reloads so the grid shows the source store's quantities after the move.
            FillGrid()
        End If

    End Sub
End Class
