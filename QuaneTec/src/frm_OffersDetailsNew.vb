' Edits the product lines of a sales offer in a grid bound to an in-memory DataTable, then saves
' them through the Offer business class. Choosing an offer loads its saved lines and switches to
' update mode when there are any, while New sets insert mode; opr carries the mode to Save. Lines
' are added either a whole subcategory at a time or one product at a time, found by barcode or by
' combo box, with the offer price computed from the entered quantity. RowNumber links a barcode
' lookup to the grid row it found, so the next insert edits that row instead of adding one. A
' successful save, Delete and Refresh return the toolbar to New and Exit only.
Imports POSBuissnes

Public Class frm_OffersDetailsNew


    Dim objOffer As New Offer
    ''' <summary>
    ''' Supplies the subcategory and product lookups and the three delete calls used by this form.
    ''' </summary>
    Dim objCondition As New OfferDetails
    ''' <summary>
    ''' Save mode: 1 inserts and 2 updates. It starts at 0, and then btnSave_Click does nothing.
    ''' </summary>
    Dim opr As Integer
    ''' <summary>
    ''' The offer lines shown in GV_ItemProduct. CreatTableOfItem replaces it with a new instance,
    ''' so every rebuild must be followed by setting the grid's DataSource again.
    ''' </summary>
    Dim dtTableInformation As DataTable
    ''' <summary>
    ''' Read once at load and passed to every product and offer query that returns prices.
    ''' </summary>
    Dim CompanyIncludeTax As Boolean
    ''' <summary>
    ''' 1000000 means no grid row is targeted. CheckOffer sets it to a row index;
    ''' btnInsertProduct_Click then updates that row and resets it.
    ''' </summary>
    Dim RowNumber As Int32 = 1000000

    Public Sub New()
        ChangeLayoutLanguage()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub FillSubCat()
        cmbSubCat.DataSource = objCondition.GetAllSubCategoryInformations
        cmbSubCat.ValueMember = "Sub_Cat_ID"
        cmbSubCat.DisplayMember = "Sub_Cat_ADesc"
        cmbSubCat.SelectedIndex = -1
    End Sub
    Private Sub FillOfferSubCat()
        cmbOfferSubCat.DataSource = objCondition.GetAllSubCategoryInformations
        cmbOfferSubCat.ValueMember = "Sub_Cat_ID"
        cmbOfferSubCat.DisplayMember = "Sub_Cat_ADesc"
        cmbOfferSubCat.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' The display column follows the interface language. The selection is cleared so that
    ''' checkData rejects a save until an offer is picked.
    ''' </summary>
    Private Sub FillOffers()
        cmbNameOffer.DataSource = Offer.SelectOffer(CompID, LocalBranchNo)
        cmbNameOffer.ValueMember = "Offer_Id"
        If InterfaceLanguage = InterfaceArabic Then
            cmbNameOffer.DisplayMember = "Offer_Name_A"
        Else
            cmbNameOffer.DisplayMember = "Offer_Name_E"
        End If
        cmbNameOffer.SelectedIndex = -1
    End Sub
    Private Sub FillProduct()
        cmbNameProduct.DataSource = objCondition.selectProduct(CompanyIncludeTax, SalePriceType)
        cmbNameProduct.ValueMember = "P_Barcode"
        cmbNameProduct.DisplayMember = "P_ADesc"
        cmbNameProduct.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' blnReturn starts False, so the early return reports failure. The only rule checked is that
    ''' an offer is chosen.
    ''' </summary>
    Private Function checkData() As Boolean
        Dim blnReturn As Boolean
        Dim Check As Boolean = True

        If cmbNameOffer.SelectedIndex = -1 Then
            Dim msg As New frm_Msg(ChangeMessages("Pleasechooseoffername"), False, 0)
            msg.ShowDialog()
            Check = False
            cmbNameOffer.Focus()
            Return blnReturn
        End If

        blnReturn = Check
        Return blnReturn

    End Function

    Private Sub frmOffersDetailsNew_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        VisibleBtn(Me, MdiParent)
    End Sub

    Private Sub frmOffersDetailsNew_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet

        ChangeToolStripLanguage(ToolStrip2)

        ' Company 1 is always read. Column 10 is taken as text and converted to Boolean; with no
        ' row the flag stays False.
        ds = Company.GetCompanyInformations_ByID(1)
        If ds.Tables(0).Rows.Count > 0 Then
            CompanyIncludeTax = ds.Tables(0).Rows(0).Item(10).ToString
        End If

        ' ByRef lets the field receive the newly built table, which is then bound to the grid.
        CreatTableOfItem(dtTableInformation)
        GV_ItemProduct.DataSource = dtTableInformation


        FillOffers()
        FillSubCat()
        FillOfferSubCat()
        DisableControls()
        ChangeLanguage(Me)
        ChangeLanguageGrid(GV_ItemProduct)
    End Sub

    ''' <summary>
    ''' Rows.Add calls elsewhere pass values by position in this column order: barcode, name, unit
    ''' price, quantity, total cost, offer price and subcategory.
    ''' </summary>
    Private Sub CreatTableOfItem(ByRef dtTable As DataTable)
        dtTable = New DataTable
        dtTable.Columns.Add("Barcod", GetType(String))
        dtTable.Columns.Add("Product", GetType(String))
        dtTable.Columns.Add("UnitPrice", GetType(Double))
        dtTable.Columns.Add("Qty", GetType(Double))
        dtTable.Columns.Add("Cost", GetType(Double))
        dtTable.Columns.Add("ProductPriceOffer", GetType(Double))
        dtTable.Columns.Add("P_SubCat_No", GetType(Integer))
    End Sub
    Private Sub cmbNameOffer_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbNameOffer.SelectionChangeCommitted

        ' Unbinding the grid before loading means RowCount stays 0 while the radio buttons are set
        ' below. The CheckedChanged handler therefore cannot wipe the lines just loaded.
        CreatTableOfItem(dtTableInformation)
        GV_ItemProduct.DataSource = Nothing
        Dim dt As DataTable
        Dim i As Integer
        dt = Offer.GetOfferNew(cmbNameOffer.SelectedValue, CompanyIncludeTax, SalePriceType, CompID, LocalBranchNo)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Cost holds cost times quantity, with a null cost counted as 0. For example, cost
                ' 2.5 and OfferQty 4 store 10.
                dtTableInformation.Rows.Add(dt.Rows(i).Item("ItemNo"), dt.Rows(i).Item("P_ADesc"), dt.Rows(i).Item("P_Price1"), dt.Rows(i).Item("OfferQty"), IIf(IsDBNull(dt.Rows(i).Item("P_Cost")), 0, dt.Rows(i).Item("P_Cost")) * dt.Rows(i).Item("OfferQty"), dt.Rows(i).Item("OfferPrice"), dt.Rows(i).Item("P_SubCat_No"))
            Next
            RB_ActiveOfferPrice.Checked = dt.Rows(0).Item("ActiveOfferPrice")
            RB_ChoseItems.Checked = dt.Rows(0).Item("ChoseItems")
            ' Set only when the offer has saved lines. Otherwise opr keeps whatever value it had
            ' before.
            opr = 2
        End If
        GV_ItemProduct.DataSource = dtTableInformation
        EnableControls()
        ' After New, an offer with no saved lines starts empty. Checking RB_ActiveOfferPrice fires
        ' its handler, which disables the grid.
        If opr = 1 Then
            ClearComponetns()
            RB_ActiveOfferPrice.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this switches the toolbar to editing mode with only Save enabled. The
    ''' detail group is enabled only once an offer is selected.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        If cmbNameOffer.SelectedIndex = -1 Then
            GroupBox1.Enabled = False
            cmbNameOffer.Enabled = True
        Else


            GroupBox1.Enabled = True
            cmbNameOffer.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Restores the idle state: New and Exit enabled, and both the offer combo and GroupBox1
    ''' locked.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()
        GroupBox1.Enabled = False
        cmbNameOffer.Enabled = False
    End Sub

    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    Private Sub ClearComponetns()

        ' Unchecking fires CKAllowShowAllProducts_CheckedChanged, which re-enables the grid.
        RB_ActiveOfferPrice.Checked = False
        cmbSubCat.SelectedIndex = -1
        cmbOfferSubCat.SelectedIndex = -1
        txtBarcod.Clear()
        txtQtyOffer.Clear()
        If GV_ItemProduct.RowCount > 0 Then
            Try
                ' WinForms throws when Rows.Clear is called on a data-bound grid. With the table
                ' bound, the Catch is what actually empties the lines: it builds a fresh table and
                ' rebinds it.
                GV_ItemProduct.Rows.Clear()

            Catch ex As Exception
                CreatTableOfItem(dtTableInformation)
                GV_ItemProduct.DataSource = dtTableInformation

            End Try


        End If


    End Sub

    ''' <summary>
    ''' EnableControls runs first because it depends only on the offer selection. opr is then set so
    ''' that a later save inserts.
    ''' </summary>
    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btn_StripNew.Click

        EnableControls()
        opr = 1
        PnlGroupItem.Enabled = True
        PnlSelectedItem.Enabled = True
    End Sub

    Private Sub btnUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btn_StripUpdate.Click

        btn_StripDelete.Enabled = False
        btn_StripNew.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripRefresh.Enabled = True
        btn_StripSave.Enabled = True

        EnableControls()
        opr = 2
    End Sub

    ''' <summary>
    ''' Adds every product of the chosen subcategory with quantity 1, its P_Cost as cost and
    ''' P_Price2 as offer price. Nothing happens without a subcategory selected.
    ''' </summary>
    Private Sub btnSubCat_Click(sender As System.Object, e As System.EventArgs) Handles Btn_AddGroup.Click

        Dim CheckProduct As Integer = 0

        If cmbSubCat.SelectedIndex <> -1 Then

            Dim dt As New DataTable

            dt = objCondition.SelectAllProductInformations_ByID(cmbSubCat.SelectedValue, CompanyIncludeTax, SalePriceType, CompID, LocalBranchNo)

            If GV_ItemProduct.Rows.Count > 0 Then


                ' Grid row indexes are used to read dtTableInformation, so the grid and the table
                ' must hold the rows in the same order.
                For i As Integer = 0 To GV_ItemProduct.Rows.Count - 1
                    If cmbSubCat.SelectedValue = dtTableInformation.Rows(i).Item("P_SubCat_No") Then

                        CheckProduct = CheckProduct + 1
                    End If
                Next
                ' The subcategory is added only if none of its products is already listed. One
                ' matching row blocks the whole group.
                If CheckProduct = 0 Then
                    If dt.Rows.Count > 0 Then
                        For i As Integer = 0 To dt.Rows.Count - 1

                            dtTableInformation.Rows.Add(dt.Rows(i).Item("P_Barcode"), dt.Rows(i).Item("P_ADesc"), dt.Rows(i).Item("P_Price1"), "1", dt.Rows(i).Item("P_Cost"), dt.Rows(i).Item("P_Price2"), dt.Rows(i).Item("P_SubCat_No"))
                        Next
                    End If
                End If
            Else
                ' An empty grid needs no duplicate check, so the same rows are added directly.
                If dt.Rows.Count > 0 Then
                    For i As Integer = 0 To dt.Rows.Count - 1

                        dtTableInformation.Rows.Add(dt.Rows(i).Item("P_Barcode"), dt.Rows(i).Item("P_ADesc"), dt.Rows(i).Item("P_Price1"), "1", dt.Rows(i).Item("P_Cost"), dt.Rows(i).Item("P_Price2"), dt.Rows(i).Item("P_SubCat_No"))
                    Next
                End If
            End If
        End If

    End Sub

    Private Sub cmbNameProduct_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbNameProduct.SelectedIndexChanged
    End Sub
    Private Sub cmbNameProduct_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbNameProduct.SelectionChangeCommitted

        ' SelectedValue is a barcode, compared with "0" as text.
        If cmbNameProduct.SelectedValue IsNot Nothing AndAlso cmbNameProduct.SelectedValue.ToString <> "0" Then
            txtBarcod.Text = cmbNameProduct.SelectedValue
        Else
            txtBarcod.Text = ""
        End If
    End Sub

    Private Sub txtQtyOffer_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyOffer.KeyPress
        numeric_(txtQtyOffer, e, ValidType.Dob)
    End Sub
    Private Sub txtQtyOffer_TextChanged(sender As Object, e As System.EventArgs) Handles txtQtyOffer.TextChanged

    End Sub
    ''' <summary>
    ''' Adds one product line, or updates the line that CheckOffer located, using the quantity typed
    ''' in txtQtyOffer.
    ''' </summary>
    Private Sub btnInsertProduct_Click(sender As System.Object, e As System.EventArgs) Handles Btn_InsertProduct.Click

        Dim i As Integer
        If txtQtyOffer.Text.Trim = "" Then
            Dim msg As New frm_Msg(ChangeMessages("Pleaseenterquantityoffer"), False, 0)
            msg.ShowDialog()
            txtQtyOffer.Focus()
            Exit Sub
        End If
        ' The text is compared numerically, so the quantity must exceed 1. For example, "1" is
        ' rejected and "1.5" passes.
        If txtQtyOffer.Text <= 1 Then
            Dim msg As New frm_Msg(ChangeMessages("PleaseEnterQtyGratherThanOne"), False, 0)
            msg.ShowDialog()
            txtQtyOffer.Focus()
            Exit Sub
        End If

        i = 0
        Try
            If cmbNameProduct.SelectedIndex <> -1 Then
                Dim dt As New DataTable
                dt = objCondition.selectProductByBarcod(cmbNameProduct.SelectedValue, CompanyIncludeTax, SalePriceType)
                ' Only the first returned row is used, since i stays 0.
                If dt.Rows.Count = 0 Then Exit Sub
                ' OrElse stops before indexing when RowNumber is out of range. A barcode that
                ' differs from the targeted row also drops the target, so a new line is added
                ' instead.
                If RowNumber >= dtTableInformation.Rows.Count OrElse dtTableInformation.Rows(RowNumber).Item("Barcod").ToString <> dt.Rows(i).Item("P_Barcode").ToString Then
                    RowNumber = 1000000
                End If
                If RowNumber = 1000000 Then
                    ' Example: P_Cost 2, P_Price1 3 and quantity 4 give cost 8 and offer price
                    ' 3*4-1 = 11. No check is made for an existing line with the same barcode
                    ' unless CheckOffer targeted it.
                    dtTableInformation.Rows.Add(dt.Rows(i).Item("P_Barcode"), dt.Rows(i).Item("P_ADesc"), dt.Rows(i).Item("P_Price1"), txtQtyOffer.Text, dt.Rows(i).Item("P_Cost") * Val(txtQtyOffer.Text), ComputeOfferPrice(dt.Rows(i).Item("P_Cost"), dt.Rows(i).Item("P_Price1")), dt.Rows(i).Item("P_SubCat_No"))
                Else
                    ' Updates the targeted line in place, recomputing cost and offer price for the
                    ' new quantity, then drops the target.
                    dtTableInformation.Rows(RowNumber).Item("Cost") = dt.Rows(i).Item("P_Cost") * Val(txtQtyOffer.Text)
                    dtTableInformation.Rows(RowNumber).Item("ProductPriceOffer") = ComputeOfferPrice(dt.Rows(i).Item("P_Cost"), dt.Rows(i).Item("P_Price1"))
                    dtTableInformation.Rows(RowNumber).Item("Qty") = Val(txtQtyOffer.Text)
                    RowNumber = 1000000
                End If


                ' Cleared only after ComputeOfferPrice has run, because that function reads
                ' txtQtyOffer itself.
                txtBarcod.Text = ""
                txtQtyOffer.Text = ""
                cmbNameProduct.SelectedIndex = -1
            End If

        Catch ex As Exception
            ' Any error from the lookup or calculation is shown in a message box, and the line is
            ' not added.
            Dim msg As New frm_Msg(ex.Message, False, 0)
            msg.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Offer price is unit price times the quantity in txtQtyOffer, minus 1. If that falls below
    ''' 0.15, only 0.1 is subtracted instead: price 0.5 and quantity 2 give 0 and then 0.9.
    ''' </summary>
    Private Function ComputeOfferPrice(P_Cost As Double, P_Price1 As Double) As Double
        Dim OfferPrice As Double = 0.0
        OfferPrice = P_Price1 * Val(txtQtyOffer.Text) - 1
        If OfferPrice < 0.15 Then
            OfferPrice = P_Price1 * Val(txtQtyOffer.Text) - 0.1
        ElseIf OfferPrice < P_Cost * Val(txtQtyOffer.Text) Then
            Dim msg As New frm_Msg(ChangeMessages("TheOfferPriceLessThanCost"), False, 0)
            msg.ShowDialog()
            msg.Dispose()

        End If
        Return OfferPrice
    End Function
    Private Sub txtOfferPrice_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyOffer.KeyPress
        numeric_(txtQtyOffer, e, ValidType.Dob)
    End Sub

    ''' <summary>
    ''' checkData must pass first, and opr then chooses between insert and update.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btn_StripSave.Click

        If checkData() = True Then
            If opr = 1 Then
                AddNewRecord()

            ElseIf opr = 2 Then
                UpdateOffer()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The offer id, both option flags and the whole line table go in one call, and 1 means
    ''' success. On failure the form stays in edit mode with its lines kept, so the user can retry.
    ''' </summary>
    Private Sub AddNewRecord()

        Dim i As Integer

        i = Offer.Offer_InsertNew(cmbNameOffer.SelectedValue, RB_ActiveOfferPrice.Checked, RB_ChoseItems.Checked, dtTableInformation, CompID, LocalBranchNo)

        If i = 1 Then
            Dim msg As New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0)
            msg.ShowDialog()
        Else
            Dim msg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If

        DisableControls()
        ClearComponetns()
        ' -1 is given as an Offer_Id value here, not as a list index.
        cmbNameOffer.SelectedValue = -1
    End Sub

    ''' <summary>
    ''' Mirrors AddNewRecord, but sends the table to the update call.
    ''' </summary>
    Private Sub UpdateOffer()
        Dim i As Integer

        i = Offer.Offer_UpdateNew(cmbNameOffer.SelectedValue, RB_ActiveOfferPrice.Checked, RB_ChoseItems.Checked, dtTableInformation, CompID, LocalBranchNo)
        If i = 1 Then
            Dim msg As New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0)
            msg.ShowDialog()
        Else
            Dim msg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If

        DisableControls()

        ClearComponetns()

        cmbNameOffer.SelectedValue = -1
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btn_StripDelete.Click

        Dim i As MsgBoxResult
        ' Button2 makes No the default. The Yes values of DialogResult and MsgBoxResult are equal,
        ' so the comparison holds.
        i = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If i = MsgBoxResult.Yes Then
            ' Condition items, conditions and gift quantities are deleted for the offer id in
            ' three separate calls, in this order.
            Call objCondition.Offer_Delete_Condition_ItemsByOfferNo(cmbNameOffer.SelectedValue)
            Call objCondition.Offer_Delete_ConditionByOfferNo(cmbNameOffer.SelectedValue)
            objCondition.OfferDeleteGiftQty(cmbNameOffer.SelectedValue)

            Dim msg As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
            msg.ShowDialog()

            ClearComponetns()

            cmbNameOffer.SelectedValue = -1
            btn_StripDelete.Enabled = False
            btn_StripUpdate.Enabled = False
            btn_StripSave.Enabled = True
        End If
        ' Runs after either answer, so its button states replace the ones set just above.
        EnableButtons()
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btn_StripRefresh.Click

        ' Returns to the idle state without saving and discards the lines shown.
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        cmbNameOffer.SelectedValue = -1

    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When RB_ActiveOfferPrice is checked, the item grid is locked and emptied, using the same
    ''' Catch rebuild as ClearComponetns. Unchecking only unlocks it.
    ''' </summary>
    Private Sub CKAllowShowAllProducts_CheckedChanged(sender As Object, e As System.EventArgs) Handles RB_ActiveOfferPrice.CheckedChanged
        If RB_ActiveOfferPrice.Checked = True Then
            GV_ItemProduct.Enabled = False
            If GV_ItemProduct.RowCount > 0 Then
                Try
                    GV_ItemProduct.Rows.Clear()

                Catch ex As Exception
                    CreatTableOfItem(dtTableInformation)
                    GV_ItemProduct.DataSource = dtTableInformation

                End Try
            End If

        Else

            GV_ItemProduct.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' On Enter, the product for the barcode is looked up and its subcategory selected. The product
    ''' combo is then reloaded with that subcategory's products so the barcode can be selected in
    ''' it.
    ''' </summary>
    Private Sub txtBarcod_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBarcod.KeyDown

        If e.KeyCode = Keys.Enter Then

            If txtBarcod.Text.Trim <> "" Then
                Dim ds As DataSet
                ds = Product.GetProductInformations_ByBarCode(txtBarcod.Text, CompID, LocalBranchNo)
                If ds.Tables(0).Rows.Count <> 0 Then
                    txtBarcod.Text = ds.Tables(0).Rows(0).Item("P_Barcode")
                    If ds.Tables(0).Rows.Count > 0 Then
                        cmbOfferSubCat.SelectedValue = ds.Tables(0).Rows(0).Item("P_SubCat_No").ToString
                        If Not cmbOfferSubCat.SelectedIndex = -1 Then
                            cmbNameProduct.DataSource = Nothing
                            cmbNameProduct.DataSource = SalesReportMaker.dtAllProductsInformation(CompID, LocalBranchNo, cmbOfferSubCat.SelectedValue)
                            cmbNameProduct.ValueMember = "P_Barcode"
                            If InterfaceLanguage = InterfaceArabic Then
                                cmbNameProduct.DisplayMember = "P_ADesc"
                            Else
                                cmbNameProduct.DisplayMember = "P_EDesc"

                            End If
                            cmbNameProduct.SelectedIndex = -1
                        End If
                    End If

                    ' SelectedValue reads back Nothing when the barcode is not in the reloaded
                    ' list, and focus returns to the barcode box.
                    cmbNameProduct.SelectedValue = txtBarcod.Text
                    If cmbNameProduct.SelectedValue Is Nothing Then
                        txtBarcod.Focus()
                    Else
                        txtQtyOffer.Focus()

                        ' Locates the product's existing grid line, if any, so the next insert
                        ' updates it.
                        CheckOffer()

                    End If
                End If
            Else
                cmbNameProduct.Focus()
            End If
        End If
    End Sub

    Private Sub cmbSubCat_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbSubCat.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Reloads the product combo for the chosen subcategory, with the display column following the
    ''' language. The barcode box is cleared because it may name a product from another subcategory.
    ''' </summary>
    Private Sub cmbOfferSubCat_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbOfferSubCat.SelectionChangeCommitted
        If Not cmbOfferSubCat.SelectedIndex = -1 Then


            cmbNameProduct.DataSource = Nothing
            cmbNameProduct.DataSource = SalesReportMaker.dtAllProductsInformation(CompID, LocalBranchNo, cmbOfferSubCat.SelectedValue)
            cmbNameProduct.ValueMember = "P_Barcode"
            If InterfaceLanguage = InterfaceArabic Then
                cmbNameProduct.DisplayMember = "P_ADesc"
            Else
                cmbNameProduct.DisplayMember = "P_EDesc"

            End If
            cmbNameProduct.SelectedIndex = -1
        End If
        txtBarcod.Clear()
    End Sub

    Private Sub gvItemProduct_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV_ItemProduct.CellContentClick

    End Sub

    Private Sub txtQtyOffer_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtQtyOffer.KeyDown
        If e.KeyData = Keys.Enter Then
            ' Only moves focus to the insert button, so a second Enter is needed to click it.
            Btn_InsertProduct.Focus()
        End If
    End Sub

    Private Sub GV_ItemProduct_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles GV_ItemProduct.CellValidating

    End Sub
    ''' <summary>
    ''' Selects and scrolls to the grid row whose barcode matches txtBarcod and copies its quantity
    ''' into txtQtyOffer. If several rows match, the last one wins. With no match, RowNumber keeps
    ''' its old value, which btnInsertProduct_Click then checks by barcode.
    ''' </summary>
    Private Sub CheckOffer()
        Try
            For i As Integer = 0 To GV_ItemProduct.Rows.Count - 1
                If GV_ItemProduct.Rows(i).Cells("Col_Barcode").Value = txtBarcod.Text Then
                    GV_ItemProduct.Rows(i).Selected = True
                    txtQtyOffer.Text = GV_ItemProduct.Rows(i).Cells("Col_Qty").Value
                    ' This is a grid index, later used to index dtTableInformation.
                    RowNumber = i
                    GV_ItemProduct.FirstDisplayedScrollingRowIndex = i
                Else
                    GV_ItemProduct.Rows(i).Selected = False
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbNameOffer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameOffer.SelectedIndexChanged

    End Sub
End Class
