' Lets the user link a product to related items, each with a barcode and quantity, and store those
' links through RelatedMaterialOfProduct. A tree lists every stored product with its linked items
' as children. Picking a product loads its stored links into dtTableInformation, the in-memory
' table bound to the grid; the pick can come from the tree, or from the product combo after
' choosing a sub-group. The insert button runs check, which counts missing fields into n, and
' appends a row only when nothing is missing and the item's barcode is not already listed. Save
' deletes all stored links of the product, writes back every grid row, then clears the form and
' rebuilds the tree.
Imports POSDataAccess
Imports POSBuissnes
Public Class frm_RelatedMaterialOfProduct2
    ''' <summary>
    ''' Label node added first. Product nodes are added beside it at the same level, and AfterSelect
    ''' compares against its text to tell it apart.
    ''' </summary>
    Dim RootNode As TreeNode
    ''' <summary>
    ''' Grid rows live here. The column order set in CreatTableOfItem must match every Rows.Add call
    ''' below.
    ''' </summary>
    Dim dtTableInformation As DataTable
    ''' <summary>
    ''' Set by check to the names of the last missing field it found. BtnOK_Click shows only the
    ''' Arabic name, and only when exactly one field is missing.
    ''' </summary>
    Dim sEnglish As String
    Dim sArabic As String
    ''' <summary>
    ''' Count of missing fields from the latest check call, read right after it by BtnOK_Click.
    ''' </summary>
    Dim n As Integer = 0
    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so it acts before any control exists.
    ''' </summary>
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
#Region "Define"
    Private Sub Frmflav_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub
    Private Sub Frmflav_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SharedFunction.ChangeToolStripLanguage(ToolStrip1)
        SharedFunction.ChangeLanguage(Me)
        Call SharedFunction.ChangeLanguageGrid(GV_Details)
        DisableControls()
        ' ClearComponetns runs before dtTableInformation exists. Its grid-row guard keeps it from
        ' touching the table, since the grid has no data source yet.
        ClearComponetns()
        ' ByRef lets CreatTableOfItem replace the field with the new table before the grid binds
        ' to it.
        CreatTableOfItem(dtTableInformation)
        GV_Details.DataSource = dtTableInformation
        Call gModule.FillMainCategoryCombo(Cmbmaingroup, LocalBranchNo)
        Call gModule.FillSubCategoryCombo(CInt(Cmbmaingroup.SelectedValue), cmbsubGroup, CompID, LocalBranchNo, False)
        FillProdut2(cmbproduct2)
        ' cmbproduct2 is filled before this handler is attached, so filling it raises no call to
        ' the handler.
        AddHandler cmbproduct2.SelectedIndexChanged, AddressOf cmbproduct2_SelectedIndexChanged
        AddHandler cmbproduct.SelectedIndexChanged, AddressOf cmbproduct_SelectedIndexChanged
        Call load_TreeFlavor()
        ' In auto-repair mode the form is moved to the top edge of the screen, keeping its
        ' horizontal position.
        If (bSysIsAutoRepair) Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub
    ''' <summary>
    ''' Fills the related-item combo with the product list fetched for -1, where the product combo
    ''' passes a sub-group id, keyed by barcode. No item is left selected, so check reports the
    ''' related item as missing until one is picked.
    ''' </summary>
    Private Sub FillProdut2(ByRef cmb As ComboBox)
        cmb.DataSource = SalesReportMaker.dtAllProductsInformation(CompID, LocalBranchNo, -1)
        cmb.ValueMember = "P_Barcode"
        cmb.DisplayMember = "P_ADesc"
        cmb.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from scratch. Each row of GetProduct becomes a top-level node tagged with
    ''' its P_Barcod. Each row GetSubProduct returns for that product's first column becomes a child
    ''' whose text and tag are both that row's first column. One query runs per product.
    ''' </summary>
    Private Sub load_TreeFlavor()
        TreeFlavor.Nodes.Clear()
        RootNode = New TreeNode("ProductsandRelatedItems")
        RootNode.Tag = 0
        TreeFlavor.Nodes.Add(RootNode)
        RootNode.ForeColor = Color.Red
        Dim mainProduct As DataTable
        Dim subProduct As DataTable
        Dim i As Integer
        Dim j As Integer
        mainProduct = RelatedMaterialOfProduct.GetProduct()
        For i = 0 To mainProduct.Rows.Count - 1 Step 1
            Dim myNode As TreeNode = New TreeNode(mainProduct.Rows(i).Item("product").ToString)
            myNode.Tag = mainProduct.Rows(i).Item("P_Barcod").ToString
            subProduct = RelatedMaterialOfProduct.GetSubProduct(mainProduct.Rows(i).Item(0).ToString)
            For j = 0 To subProduct.Rows.Count - 1 Step 1
                Dim MyChildNode As TreeNode = New TreeNode(subProduct.Rows(j).Item(0).ToString)
                MyChildNode.Tag = subProduct.Rows(j).Item(0).ToString
                myNode.Nodes.Add(MyChildNode)
            Next j
            TreeFlavor.Nodes.Add(myNode)
        Next i
    End Sub
    Public Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        EnableControls()
        ClearComponetns()
        ' After a tree pick the combo is unbound and holds the product id in DisplayMember;
        ' blanking it drops that id, so check asks for a product again.
        If cmbproduct.DataSource Is Nothing Then cmbproduct.DisplayMember = ""
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = True
        btn_StripNew.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripRefresh.Enabled = True
        Cmbmaingroup.Focus()
        Cmbmaingroup.Focus()
    End Sub
    ''' <summary>
    ''' Resets every input and empties the grid by clearing the bound table. It also turns all
    ''' toolbar buttons on through EnableButtons, so any button state a caller wants must be set
    ''' after this call.
    ''' </summary>
    Private Sub ClearComponetns(Optional ByVal _flag As Integer = 0)
        EnableButtons()
        Cmbmaingroup.SelectedIndex = -1
        cmbproduct.Text = " "
        cmbsubGroup.SelectedIndex = -1
        cmbsubGroup.Text = " "
        cmbproduct2.SelectedIndex = -1
        txtbarcode.Text = ""
        txtQtyOnHand.Text = ""
        If GV_Details.Rows.Count > 0 Then
            dtTableInformation.Rows.Clear()
        End If
    End Sub
    Private Sub EnableButtons(Optional ByVal _flag As Integer = 0)
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = True
    End Sub
    Private Sub EnableControls(Optional ByVal _flag As Integer = 0)
        EnableButtons()
        Cmbmaingroup.Enabled = True
        cmbsubGroup.Enabled = True
        cmbproduct.Enabled = True
        cmbproduct2.Enabled = True
        txtbarcode.Enabled = True
        txtQtyOnHand.Enabled = True
        Btn_Insert.Enabled = True
        TreeFlavor.Enabled = True
        GV_Details.Enabled = True
    End Sub
    ''' <summary>
    ''' Unlike EnableControls, this leaves the tree untouched, so stored products can still be
    ''' browsed while inputs are locked; toolbar buttons stay enabled.
    ''' </summary>
    Private Sub DisableControls(Optional ByVal _flag As Integer = 0)
        EnableButtons()
        Cmbmaingroup.Enabled = False
        cmbsubGroup.Enabled = False
        cmbproduct.Enabled = False
        cmbproduct2.Enabled = False
        txtbarcode.Enabled = False
        txtQtyOnHand.Enabled = False
        Btn_Insert.Enabled = False
        GV_Details.Enabled = False
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        Dim id As String = ""
        ' Assigning Nothing to a String gives Nothing, which equals "" in VB. An unbound combo
        ' therefore falls through to DisplayMember, where a tree pick stores the product id.
        id = cmbproduct.SelectedValue
        If (id = "") Then
            id = cmbproduct.DisplayMember.ToString
        End If
        ' Removes every stored link of that product and rebuilds the tree; the grid is left as it
        ' is.
        RelatedMaterialOfProduct.DeleteBarcod(id)
        id = ""
        load_TreeFlavor()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        Dim id As String = ""
        Dim frmMsg As frm_Msg
        id = cmbproduct.SelectedValue
        If (id = "") Then
            id = cmbproduct.DisplayMember.ToString
        End If

        ' With an empty grid nothing is deleted or written, and no message is shown.
        If (GV_Details.Rows.Count > 0) Then
            ' Links are replaced, not merged: all stored rows for the product go first, then each
            ' grid row is written again.
            RelatedMaterialOfProduct.DeleteBarcod(id)
            If (GV_Details.Rows.Count > 0) Then
                For i As Integer = 0 To dtTableInformation.Rows.Count - 1
                    ' Quantity is read from the grid cell's edited value rather than the table, so
                    ' an edit still open in Col_Qty is saved. Table row i and grid row i are taken
                    ' to be the same item. Every row is stored with the current sub-group value.
                    RelatedMaterialOfProduct.addBarcod(dtTableInformation.Rows(i).Item("P_Barcod"), dtTableInformation.Rows(i).Item("Barcod"), GV_Details.Rows(i).Cells("Col_Qty").EditedFormattedValue, cmbsubGroup.SelectedValue)
                Next
            End If
            frmMsg = New frm_Msg(SharedFunction.ChangeMessages("SaveSuccessfully"), False, 0)
            frmMsg.ShowDialog()
        End If
        ClearComponetns()
        load_TreeFlavor()
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        ClearComponetns()
        load_TreeFlavor()
    End Sub
    ''' <summary>
    ''' Builds the table the grid binds to, with ByRef replacing the caller's variable. Quntity is
    ''' Double, so the quantity text added later is converted on Rows.Add.
    ''' </summary>
    Private Sub CreatTableOfItem(ByRef dtTable As DataTable)
        dtTable = New DataTable
        dtTable.Columns.Add("Product", GetType(String))
        dtTable.Columns.Add("P_Barcod", GetType(String))
        dtTable.Columns.Add("Barcod_Altrat", GetType(String))
        dtTable.Columns.Add("Quntity", GetType(Double))
        dtTable.Columns.Add("Barcod", GetType(String))
    End Sub
    ''' <summary>
    ''' Counts missing inputs into n and leaves the last missing field's names in sEnglish and
    ''' sArabic. Val turns blank or non-numeric text into 0, so such input counts as missing. For
    ''' example, a quantity of "abc" with everything else filled gives n = 1 and the quantity name.
    ''' </summary>
    Private Sub check()
        n = 0
        ' An empty category combo falls back to its first entry and is not reported as missing, as
        ' does a product combo with no selection that has entries.
        If Val(Cmbmaingroup.SelectedValue) = 0 Then
            Cmbmaingroup.SelectedIndex = 0
        End If
        If Val(cmbsubGroup.SelectedValue) = 0 Then
            cmbsubGroup.SelectedIndex = 0
        End If
        If cmbproduct.SelectedIndex = -1 AndAlso cmbproduct.Items.Count > 0 Then
            cmbproduct.SelectedIndex = 0
        End If
        ' A product chosen in the tree leaves the combo unbound with its id in DisplayMember, as
        ' Save reads it; an empty bound list gives no product.
        If cmbproduct.SelectedValue Is Nothing AndAlso (cmbproduct.DataSource IsNot Nothing OrElse cmbproduct.DisplayMember = "") Then
            sArabic = "الماده"
            sEnglish = "Product"
            n = n + 1
        End If

        If Val(txtQtyOnHand.Text) = 0 Then
            sArabic = "الكمية"
            sEnglish = "Quntity"
            n = n + 1
        End If
        If Val(txtbarcode.Text) = 0 Then
            sArabic = "الباركود"
            sEnglish = "Barcod"
            n = n + 1
        End If
        ' The related item counts as missing when its selected barcode is absent or not numeric.
        If Val(cmbproduct2.SelectedValue) = 0 Then
            sArabic = "الماده الفرعيه"
            sEnglish = "SubProduct"
            n = n + 1
        End If

    End Sub
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Insert.Click
        check()
        Dim test As Integer = 0
        If n = 0 Then
            Dim idProduct As Object = cmbproduct.SelectedValue
            If idProduct Is Nothing Then idProduct = cmbproduct.DisplayMember
            If GV_Details.Rows.Count > 0 Then
                ' Counts grid rows already holding the chosen related item's barcode. Any match
                ' makes the insert do nothing, with no message.
                For q As Integer = 0 To GV_Details.Rows.Count - 1 Step 1
                    If cmbproduct2.SelectedValue = dtTableInformation.Rows(q).Item("Barcod") Then
                        test = test + 1
                    End If
                Next q
                If test = 0 Then
                    ' Values follow the table's column order: product name, product id, related
                    ' item name, quantity text, barcode text.
                    dtTableInformation.Rows.Add(cmbproduct.Text, idProduct, cmbproduct2.Text, txtQtyOnHand.Text, txtbarcode.Text)
                End If
            Else
                dtTableInformation.Rows.Add(cmbproduct.Text, idProduct, cmbproduct2.Text, txtQtyOnHand.Text, txtbarcode.Text)
            End If

        ElseIf n = 1 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("PleaseSelect") + sArabic.ToString, False, 0)
            frmMsg.ShowDialog()
        ElseIf n > 1 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("PleaseSelectInformation"), False, 0)
            frmMsg.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only for user picks, so programmatic index changes elsewhere
    ''' do not refill these lists. Dropping both child lists keeps a stale sub-group or product from
    ''' staying bound.
    ''' </summary>
    Private Sub Cmbmaingroup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmbmaingroup.SelectionChangeCommitted
        If Cmbmaingroup.SelectedIndex = -1 Then Exit Sub
        cmbsubGroup.DataSource = Nothing
        cmbproduct.DataSource = Nothing
        Call gModule.FillSubCategoryCombo(CInt(Cmbmaingroup.SelectedValue), cmbsubGroup, CompID, LocalBranchNo, False)
    End Sub
    Private Sub cmbsubGroup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbsubGroup.SelectionChangeCommitted
        If Cmbmaingroup.SelectedIndex = -1 Then Exit Sub

        cmbproduct.DataSource = Nothing
        ' Products are fetched for the chosen sub-group; Val turns a missing sub-group value into
        ' 0.
        cmbproduct.DataSource = SalesReportMaker.dtAllProductsInformation(CompID, LocalBranchNo, CInt(Val(cmbsubGroup.SelectedValue)))
        cmbproduct.ValueMember = "P_Barcode"
        cmbproduct.DisplayMember = "P_ADesc"
        ' This selection fires SelectedIndexChanged, which loads the product's stored links into
        ' the grid. An empty product list is left without a selection.
        If cmbproduct.Items.Count > 0 Then cmbproduct.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Replaces the grid contents with the stored links of the selected product. Rows are copied
    ''' one by one, so dtTableInformation stays the bound table instead of the grid being rebound.
    ''' </summary>
    Private Sub cmbproduct_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbproduct.SelectedIndexChanged
        ' This event also fires while the list is being rebound or cleared, when no value is
        ' selected.
        If cmbproduct.SelectedValue Is Nothing Then Exit Sub
        Dim dttable As DataTable
        Dim idproduct As String = cmbproduct.SelectedValue.ToString
        dttable = RelatedMaterialOfProduct.selectBarcod(idproduct)
        dtTableInformation.Rows.Clear()
        For i As Integer = 0 To dttable.Rows.Count - 1
            dtTableInformation.Rows.Add(dttable.Rows(i).Item("Product"), dttable.Rows(i).Item("P_Barcod"), dttable.Rows(i).Item("Barcod_Altrat"), dttable.Rows(i).Item("Quntity"), dttable.Rows(i).Item("Barcod"))
        Next i

        dttable.Rows.Clear()
    End Sub
    ''' <summary>
    ''' numeric_ with ValidType.Number governs which keys the barcode box accepts; the quantity box
    ''' uses ValidType.Dob instead.
    ''' </summary>
    Private Sub txtbarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbarcode.KeyPress
        numeric_(txtbarcode, e, ValidType.Number)
    End Sub
    ''' <summary>
    ''' Copies the picked item's barcode into the barcode box when focus leaves. A missing or
    ''' non-numeric value leaves the box unchanged.
    ''' </summary>
    Private Sub cmbproduct2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbproduct2.LostFocus
        If Val(cmbproduct2.SelectedValue) = 0 Then
            Exit Sub
        Else
            txtbarcode.Text = CStr(cmbproduct2.SelectedValue)
        End If

    End Sub
    Private Sub cmbproduct2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbproduct2.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Loads the grid the same way as cmbproduct_SelectedIndexChanged, but keyed by the selected
    ''' top-level node's tag. The label node's tag is 0, so selecting it queries product "0".
    ''' </summary>
    Private Sub SelectInformation()
        If TreeFlavor.SelectedNode.Level = 0 Then
            Dim dttable As DataTable
            Dim idproduct As String = TreeFlavor.SelectedNode.Tag
            dttable = RelatedMaterialOfProduct.selectBarcod(idproduct)
            dtTableInformation.Rows.Clear()
            For i As Integer = 0 To dttable.Rows.Count - 1
                dtTableInformation.Rows.Add(dttable.Rows(i).Item("Product"), dttable.Rows(i).Item("P_Barcod"), dttable.Rows(i).Item("Barcod_Altrat"), dttable.Rows(i).Item("Quntity"), dttable.Rows(i).Item("Barcod"))
            Next i
            dttable.Rows.Clear()
        End If
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    Private Sub txtQtyOnHand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyOnHand.KeyPress
        numeric_(txtQtyOnHand, e, ValidType.Dob)
    End Sub
    Private Sub TreeFlavor_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeFlavor.AfterSelect

        DisableControls()
        btn_StripDelete.Enabled = False
        btn_StripSave.Enabled = False
        ClearComponetns()
        ' Top-level nodes are products plus the label node; level 1 nodes are linked items.
        If TreeFlavor.SelectedNode.Level = 0 Then
            SelectInformation()
            Cmbmaingroup.Text = "Sample Mall Branch"
            ' For a product node the combo is unbound and its DisplayMember is set to the node's
            ' barcode tag. check, Insert, Save and Delete read the id from there when
            ' SelectedValue is Nothing.
            If TreeFlavor.SelectedNode.Text <> RootNode.Text Then
                cmbproduct.DataSource = Nothing
                cmbproduct.Text = TreeFlavor.SelectedNode.Text
                cmbproduct.DisplayMember = CStr(TreeFlavor.SelectedNode.Tag)
            End If
            SelectSubProduct()
        ElseIf TreeFlavor.SelectedNode.Level = 1 Then
            Cmbmaingroup.Text = "Sample Mall Branch"
        End If
    End Sub
    ''' <summary>
    ''' Sets the sub-group text from the fourth character from the end of the node's tag, read
    ''' through Reverse; a tag of "123456" gives "3". A character other than 1 to 7, or a tag under
    ''' four characters long, gives Others.
    ''' </summary>
    Private Sub SelectSubProduct()

        Dim dttable As String = CStr(TreeFlavor.SelectedNode.Tag)
        If (CStr(dttable.Reverse(3)) = "1") Then
            cmbsubGroup.Text = "Pretzels"
        ElseIf (CStr(dttable.Reverse(3)) = "2") Then
            cmbsubGroup.Text = "Pretzel Dogs"
        ElseIf (CStr(dttable.Reverse(3)) = "3") Then
            cmbsubGroup.Text = "Pizza"
        ElseIf (CStr(dttable.Reverse(3)) = "4") Then
            cmbsubGroup.Text = "Stix"
        ElseIf (CStr(dttable.Reverse(3)) = "5") Then
            cmbsubGroup.Text = "Drinks"
        ElseIf (CStr(dttable.Reverse(3)) = "6") Then
            cmbsubGroup.Text = "Dutch"
        ElseIf (CStr(dttable.Reverse(3)) = "7") Then
            cmbsubGroup.Text = "Dips"
        Else
            cmbsubGroup.Text = "Others"
        End If
    End Sub
    ''' <summary>
    ''' Update only unlocks the inputs; storing still happens through Save.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        EnableControls()
    End Sub
    ''' <summary>
    ''' Typing a barcode selects the matching related item. Together with cmbproduct2_LostFocus this
    ''' keeps the two in step, which BtnOK_Click relies on, since it checks duplicates by the combo
    ''' value but stores the text box.
    ''' </summary>
    Private Sub txtbarcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtbarcode.TextChanged
        cmbproduct2.SelectedValue = txtbarcode.Text
    End Sub
    ''' <summary>
    ''' Delete removes the current grid row from the screen list; nothing is stored until Save,
    ''' which writes only the rows left.
    ''' </summary>
    Private Sub dgvDetails_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_Details.KeyDown
        If e.KeyCode = Keys.Delete Then
            If dtTableInformation.Rows.Count > 0 Then
                GV_Details.Rows.Remove(GV_Details.CurrentRow)
            End If
        End If
    End Sub
#End Region


End Class
