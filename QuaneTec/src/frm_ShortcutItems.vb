Imports POSBuissnes

''' <summary>
''' The items of a touch group (Combo_Items), in the order they were put in (RowIndex), each with its
''' quantity: an item of a sub group is put in, its quantity changed, or it is taken out.
''' </summary>
Public Class frm_ShortcutItems
    ''' <summary>
    ''' One instance serves every item query and write.
    ''' </summary>
    Dim oShortcutItems As New ShortcutItems
    ''' <summary>The company's and branch's items, which the sub group filters.</summary>
    Dim dvProducts As DataView

    Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frm_ShortcutItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The suffix picks the language columns. For Arabic, the names are "Combo_Name_A" and
        ' "Sub_Cat" & "_A" & "Desc" = "Sub_Cat_ADesc".
        Dim lang As String = If(InterfaceLanguage = InterfaceArabic, "_A", "_E")
        cmbShortcutGroup.DisplayMember = "Combo_Name" & lang
        cmbShortcutGroup.ValueMember = "Combo_Id"
        ' Binding fires SelectedIndexChanged into FillItems. That call returns early while
        ' dvProducts is still Nothing, and the explicit FillItems at the end does the first fill.
        cmbShortcutGroup.DataSource = New ShortcutGroup().ShorcutGroup_Search("", "").Tables(0)
        ' The filter is built from the numbers, for example "CompID = 1 AND BranchID = 2".
        dvProducts = New DataView(oShortcutItems.ShortcutItems_SelectAllProduct("", "").Tables(0), "CompID = " & CompID & " AND BranchID = " & LocalBranchNo, "", DataViewRowState.CurrentRows)
        cmbSubCat.DisplayMember = "Sub_Cat" & lang & "Desc"
        cmbSubCat.ValueMember = "Sub_Cat_ID"
        ' The sub group list is bound after dvProducts exists, so its selection change can fill
        ' the product list.
        cmbSubCat.DataSource = New DataView(oShortcutItems.ShortcutItems_SelectSubCat("", "").Tables(0), "CompID = " & CompID & " AND BranchID = " & LocalBranchNo, "", DataViewRowState.CurrentRows)
        SharedFunction.ChangeLanguage(Me)
        Me.Text = SharedFunction.ChangeMessages("SubAddItemsShortGroup")
        FillItems()
    End Sub

    Private Sub cmbSubCat_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSubCat.SelectedIndexChanged
        ' Events raised before the products are loaded, or with no sub group, are ignored.
        If dvProducts Is Nothing OrElse cmbSubCat.SelectedValue Is Nothing Then Exit Sub
        cmbProduct.DisplayMember = If(InterfaceLanguage = InterfaceArabic, "P_ADesc", "P_EDesc")
        cmbProduct.ValueMember = "P_ID"
        ' The company and branch view is copied and then filtered by the chosen sub group's
        ' number.
        cmbProduct.DataSource = New DataView(dvProducts.ToTable, "P_SubCat_No = " & cmbSubCat.SelectedValue.ToString, "", DataViewRowState.CurrentRows)
    End Sub

    ''' <summary>The chosen group's items, with each item's name.</summary>
    Private Sub FillItems() Handles cmbShortcutGroup.SelectedIndexChanged
        ' Runs on each group change and after every add, change and delete.
        If dvProducts Is Nothing OrElse cmbShortcutGroup.SelectedValue Is Nothing Then Exit Sub
        ' All items are fetched in RowIndex order and then narrowed to the chosen group, keeping
        ' that order. The grid row index therefore follows the stored position.
        Dim items As DataTable = New DataView(oShortcutItems.ShortcutItems_Search("", " ORDER BY RowIndex").Tables(0), "Combo_ID = " & cmbShortcutGroup.SelectedValue.ToString, "", DataViewRowState.CurrentRows).ToTable
        ' ItemName is added to the copy only and filled from the products table. An item with no
        ' match is left blank.
        items.Columns.Add("ItemName")
        For Each item As DataRow In items.Rows
            Dim found As DataRow() = dvProducts.Table.Select("P_ID = " & item("Combo_Item_ID").ToString)
            If found.Length > 0 Then item("ItemName") = found(0)(If(InterfaceLanguage = InterfaceArabic, "P_ADesc", "P_EDesc"))
        Next
        gvShortcutItems.DataSource = items
    End Sub

    ''' <summary>True means stop: a group, an item and its quantity are required.</summary>
    Private Function Validation() As Boolean
        ' The group is checked first, then the item, then an empty quantity.
        If cmbShortcutGroup.SelectedValue Is Nothing Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterGroupShortcutNumber"), False, 0)
            msg.ShowDialog()
            Return True
        ElseIf cmbProduct.SelectedValue Is Nothing Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseSelectItem"), False, 0)
            msg.ShowDialog()
            Return True
        End If
        Return CheckEmptyText(txtQty)
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        If Validation() Then Exit Sub
        ' The new item goes last. For example, with 3 rows shown it gets RowIndex 4, since
        ' positions start at 1.
        oShortcutItems.ShortcutItems_Insert(cmbShortcutGroup.SelectedValue, cmbProduct.SelectedValue, Val(txtQty.Text), gvShortcutItems.Rows.Count + 1)
        FillItems()
    End Sub

    Private Sub gvShortcutItems_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gvShortcutItems.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' Only the quantity is loaded; the item is taken from the current row when Change runs.
        txtQty.Text = gvShortcutItems.Rows(e.RowIndex).Cells("Qty").Value.ToString
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Change.Click
        If gvShortcutItems.CurrentRow Is Nothing OrElse CheckEmptyText(txtQty) Then Exit Sub
        ' The quantity is updated for the current row's item in the chosen group.
        oShortcutItems.ShortcutItems_Update(cmbShortcutGroup.SelectedValue, gvShortcutItems.CurrentRow.Cells("Combo_Item_ID").Value, Val(txtQty.Text))
        FillItems()
    End Sub

    ''' <summary>
    ''' The data layer removes a group's items together, so the others are put back in their order.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        If gvShortcutItems.CurrentRow Is Nothing Then Exit Sub
        ' The removed row's place is taken from the grid, which matches its RowIndex order.
        Dim taken As Integer = gvShortcutItems.CurrentRow.Index
        ' The bound table is read before the delete, so it still holds every item to put back.
        Dim items As DataTable = CType(gvShortcutItems.DataSource, DataTable)
        ' This removes all of the group's items.
        oShortcutItems.ShortcutItems_Delete(cmbShortcutGroup.SelectedValue)
        For i As Integer = 0 To items.Rows.Count - 1
            ' Rows before the removed one keep i + 1, and rows after it move down to i. For
            ' example, with 4 items and taken = 1, rows 0, 2 and 3 are reinserted at positions 1,
            ' 2 and 3.
            If i <> taken Then oShortcutItems.ShortcutItems_Insert(items.Rows(i)("Combo_ID"), items.Rows(i)("Combo_Item_ID"), items.Rows(i)("Qty"), If(i < taken, i + 1, i))
        Next
        ' The grid is reloaded from the newly written rows.
        FillItems()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
