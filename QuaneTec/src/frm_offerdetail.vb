' Edits the conditions, condition items and gift rules attached to an offer picked from
' cmbNameOffer. Three in-memory DataTables created at load (conditions, items of the current
' condition, gift products) are bound to three grids and hold the working data, while objCondition
' reads and writes storage. Choosing an offer loads its conditions and gift settings, and entering
' a condition row reloads that condition's items. Items are written to storage as soon as a
' condition is inserted, whereas conditions and gift rows are written on Save, which inserts or
' updates according to opr as set by New or Update. Paired helper methods switch the toolbar
' buttons and GroupBox1 between an idle state and an editing state.
Imports POSBuissnes
Imports System.ComponentModel


Public Class frm_offerdetail
    Private objOffer As New Offer
    ''' <summary>
    ''' Business object behind the condition, item, product and gift queries and writes on this
    ''' form; offers and company data come from shared calls on Offer and Company instead.
    ''' </summary>
    Private objCondition As New OfferDetails
    ''' <summary>
    ''' Save mode: 1 is set by New and routes Save to AddNewRecord, 2 is set by Update and routes to
    ''' UpdateOffer; any other value (0 at start) makes Save do nothing after validation.
    ''' </summary>
    Private opr As Integer
    ''' <summary>
    ''' Filled at load from the company record and passed, together with SalePriceType, to every
    ''' product query on this form.
    ''' </summary>
    Private CompanyIncludeTax As Boolean
    ''' <summary>
    ''' Items of the condition being edited, bound to GV_ItemProduct. AddNewRecord, UpdateOffer and
    ''' btnInsertCondition_Click pair table row i with grid row i, so both must list the same rows
    ''' in the same order.
    ''' </summary>
    Private dtTableInformation As DataTable
    ''' <summary>
    ''' Conditions of the selected offer, bound to GV_Condition; its rows reach storage only when
    ''' Save runs.
    ''' </summary>
    Private dtTableCondition As DataTable
    ''' <summary>
    ''' Gift products of the selected offer, bound to GV_ProductsGift; it is filled from the gift
    ''' inputs, from storage, or from condition items in same-item mode.
    ''' </summary>
    Private dtTableGiftProduct As DataTable

    Public Sub New()
        ' Called before InitializeComponent, so whatever layout setting it applies is already in
        ' place when the controls are built.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    '*****************************************************
    Private Sub FillSubCat()
        cmbSubCat.DataSource = objCondition.GetAllSubCategoryInformations()
        cmbSubCat.ValueMember = "Sub_Cat_ID"
        cmbSubCat.DisplayMember = "Sub_Cat_ADesc"
        ' Starts with no subcategory selected; Btn_InsertGroup does nothing while the index is -1.
        cmbSubCat.SelectedIndex = -1
    End Sub
    '*****************************************************
    Private Sub FillOffers()
        ' Only offers belonging to the current company and local branch are listed; the display
        ' column then follows the interface language.
        cmbNameOffer.DataSource = Offer.SelectOffer(variables.CompID, variables.LocalBranchNo)
        cmbNameOffer.ValueMember = "Offer_Id"
        If InterfaceLanguage = InterfaceArabic Then
            cmbNameOffer.DisplayMember = "Offer_Name_A"
        Else
            cmbNameOffer.DisplayMember = "Offer_Name_E"
        End If
        ' Leaves no offer selected; checkData and EnableControls both test for index -1.
        cmbNameOffer.SelectedIndex = -1
    End Sub


    Private Sub FillProduct()
        ' Loads the product list for the item combo; the barcode is the value that txtBarcod stays
        ' in sync with.
        cmbNameProduct.DataSource = objCondition.selectProduct(CompanyIncludeTax, SalePriceType)
        cmbNameProduct.ValueMember = "P_Barcode"
        cmbNameProduct.DisplayMember = "P_ADesc"
        cmbNameProduct.SelectedIndex = -1
    End Sub

    Private Sub FillGiftOnProduct()
        ' Same query as FillProduct, made again so the gift combo gets a data source of its own.
        cmbProductGift.DataSource = objCondition.selectProduct(CompanyIncludeTax, SalePriceType)
        cmbProductGift.ValueMember = "P_Barcode"
        cmbProductGift.DisplayMember = "P_ADesc"
        cmbProductGift.SelectedIndex = -1
    End Sub

    '*****************************************************
    Private Function checkData() As Boolean
        ' Returns True only when an offer is selected. Result keeps its default False on the -1
        ' path, where the message is shown, and takes ret (True) otherwise; ret itself is never
        ' returned.
        Dim ret As Boolean, Result As Boolean
        ret = True
        If cmbNameOffer.SelectedIndex = -1 Then
            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("Pleasechooseoffername")), False, 0)
            Msg.ShowDialog()
            ret = False
            cmbNameOffer.Focus()
        Else
            Result = ret
        End If

        Return Result
    End Function

    '*****************************************************
    Private Sub frmofferdetail_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call gModule.VisibleBtn(Me, MdiParent)
    End Sub
    '*****************************************************
    Private Sub frmofferdetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(Me.ToolStrip2)


        Dim ds As DataSet
        ' Reads company record 1. If it has a row, the column at index 10 of its first row is
        ' converted from its string form to Boolean. With no row the flag stays False.
        ds = Company.GetCompanyInformations_ByID(1)
        If ds.Tables(0).Rows.Count > 0 Then
            CompanyIncludeTax = ds.Tables(0).Rows(0)(10).ToString
        End If

        ' The create methods take the field ByRef and assign a new table to it, so the tables
        ' exist before binding and before any Rows.Clear elsewhere on the form.
        CreatTableOfCondition(dtTableCondition)
        GV_Condition.DataSource = dtTableCondition

        CreatTableOfItem(dtTableInformation)
        GV_ItemProduct.DataSource = dtTableInformation

        CreatTableOfGiftOffer(dtTableGiftProduct)
        GV_ProductsGift.DataSource = dtTableGiftProduct

        ' Combos are filled after the grids are bound. Product combos use CompanyIncludeTax, so
        ' they must be filled after it is read above.
        FillOffers()
        FillSubCat()
        FillProduct()
        FillGiftOnProduct()
        ' Starts idle: only New and Exit are enabled, and the offer combo and GroupBox1 stay
        ' locked until New or Update is pressed.
        DisableControls()

        ' In this mode the form is pinned to the top edge of the screen at its current horizontal
        ' position.
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If

        ChangeLanguage(Me)
        ChangeLanguageGrid(GV_Condition)
        ChangeLanguageGrid(GV_ItemProduct)
        ChangeLanguageGrid(GV_ProductsGift)
    End Sub
    '*****************************************************
    Private Sub ClearComponetns()
        ' Resets every input and empties all three working tables without touching storage. The
        ' offer combo selection is left as it is, so callers deselect it themselves.
        txtActiveG_ID.Clear()
        txtActiveG_AName.Clear()
        ' When this was checked, unchecking it fires CheckBox1_CheckedChanged_1, which also
        ' empties the item table.
        Cb_AllowShowAllProduct.Checked = False
        cmbSubCat.SelectedIndex = -1
        txtBarcod.Clear()
        cmbNameProduct.SelectedIndex = -1
        txtQtyOffer.Clear()
        RB_SelectAtLeastOne.Checked = False
        CKPriceOnGift.Checked = False
        RB_FixedPrice.Checked = False
        RB_CalcPriceProductOffer.Checked = False
        RB_Disc.Checked = False
        txtbounsFixedPrice.Clear()
        txtPerDiscount.Clear()
        CK_ProductOnGift.Checked = False
        txtGiftProductBarcod.Clear()
        cmbProductGift.SelectedIndex = -1
        txtGiftQty.Clear()
        txtPriceGift.Clear()
        ' Clearing rows keeps the columns and the grid bindings, so the grids show empty lists
        ' rather than losing their columns.
        dtTableCondition.Rows.Clear()
        dtTableGiftProduct.Rows.Clear()
        dtTableInformation.Rows.Clear()
        txtSameItemDiscount.Text = ""
    End Sub
    '*****************************************************
    Private Sub EnableControls()
        ' Editing state: Save is the only button turned on. GroupBox1 opens only once an offer is
        ' selected, while the offer combo is always enabled so the user can choose one.
        DisableButtons()
        If cmbNameOffer.SelectedIndex = -1 Then
            GroupBox1.Enabled = False
            cmbNameOffer.Enabled = True
        Else
            GroupBox1.Enabled = True
            cmbNameOffer.Enabled = True
        End If
    End Sub
    '*****************************************************
    Private Sub DisableControls()
        ' Idle state: New and Exit enabled, and both GroupBox1 and the offer combo locked.
        EnableButtons()
        GroupBox1.Enabled = False
        cmbNameOffer.Enabled = False
    End Sub
    '*****************************************************
    Private Sub EnableButtons()
        ' Update and Delete are turned off here; only loading an existing offer in
        ' cmbNameOffer_SelectionChangeCommitted turns them back on.
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    '*****************************************************
    Private Sub DisableButtons()
        ' Refresh is not touched by this method; btnUpdate_Click enables it separately.
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True

    End Sub

    Private Sub offername_Click(sender As Object, e As EventArgs)

    End Sub
    '*****************************************************
    Private Sub Clear(Index As Integer)
        ' Index 0 clears the item barcode and quantity, index 1 clears the subcategory, and any
        ' other value changes nothing.
        If Index = 0 Then
            txtBarcod.Text = ""
            txtQtyOffer.Text = ""
        ElseIf Index = 1 Then
            cmbSubCat.SelectedIndex = -1
        End If
    End Sub
    '*****************************************************
    Private Sub AddNewRecord()
        Dim Result_intGiftQty As Integer, Result As Integer
        ' Writes one condition per table row. Required and OfferOrder are taken from the grid
        ' cells' EditedFormattedValue rather than the table, so a value still being edited in the
        ' grid is saved too. Result is overwritten on each pass, so it holds the outcome of the
        ' last condition only.
        For i = 0 To dtTableCondition.Rows.Count - 1
            Result = objCondition.OfferInsertConditions(cmbNameOffer.SelectedValue, dtTableCondition.Rows(i)("No"), dtTableCondition.Rows(i)("Condition"), GV_Condition.Rows(i).Cells("Col_Required").EditedFormattedValue, GV_Condition.Rows(i).Cells("Col_OfferOrder").EditedFormattedValue)
        Next

        ' With product gifts, one gift row is written per gift product. The price-mode code from
        ' GfitPrice, the fixed price, the discount percent, the three gift-choice radios and the
        ' same-item discount are repeated on every row.
        If (CK_ProductOnGift.Checked = True) Then
            For j = 0 To dtTableGiftProduct.Rows.Count() - 1
                Result_intGiftQty = objCondition.OfferInsertGiftQty(cmbNameOffer.SelectedValue, dtTableGiftProduct.Rows(j)("Barcod"), dtTableGiftProduct.Rows(j)("Quantity"), dtTableGiftProduct.Rows(j)("PriceOffer"), Val(GfitPrice()), Val(txtbounsFixedPrice.Text), Val(txtPerDiscount.Text), CKPriceOnGift.Checked, CK_ProductOnGift.Checked, RB_SelectedItem.Checked, RB_SameItem.Checked, RB_CustomerChoose.Checked, Val(txtSameItemDiscount.Text))
            Next
        ElseIf CKPriceOnGift.Checked = True Then
            ' A price-only gift writes a single row from the text boxes. Val turns empty boxes
            ' into 0 and also converts the barcode text to a number.
            Result_intGiftQty = objCondition.OfferInsertGiftQty(cmbNameOffer.SelectedValue, Val(txtGiftProductBarcod.Text.Trim()), Val(txtGiftQty.Text.Trim()), Val(txtPriceGift.Text.Trim()), Val(GfitPrice()), Val(txtbounsFixedPrice.Text), Val(txtPerDiscount.Text), CKPriceOnGift.Checked, CK_ProductOnGift.Checked, RB_SelectedItem.Checked, RB_SameItem.Checked, RB_CustomerChoose.Checked, Val(txtSameItemDiscount.Text))
        End If

        ' Result and Result_intGiftQty start at 0. When neither gift box is checked,
        ' Result_intGiftQty stays 0. The first branch is taken only when both values are 0;
        ' otherwise the -1 and 1 branches report the failing insert.
        If Result = 0 AndAlso Result_intGiftQty = 0 Then
            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("SavedSuccessfully")), False, 0)
            Msg.ShowDialog()
        ElseIf Result = -1 Or Result_intGiftQty = -1 Then
            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("WorningThisnameAlreadyUsed")), False, 0)
            Msg.ShowDialog()
            Exit Sub
        ElseIf Result = 1 Or Result_intGiftQty = 1 Then
            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("SaveFail")), False, 0)
            Msg.ShowDialog()
            Exit Sub
        End If


        ' Reached only on success. Both error branches exit earlier, so the user's entries stay on
        ' screen for correction.
        DisableControls()
        ClearComponetns()
        txtActiveG_ID.Clear()
        ' Unless some offer has Offer_Id -1, no list item matches this value and the combo ends up
        ' with no selection.
        cmbNameOffer.SelectedValue = -1

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_FixedPrice.CheckedChanged
        ' The fixed-price box is editable only while the fixed-price option is checked; the
        ' discount box follows RB_Disc in the same way.
        If (RB_FixedPrice.Checked = True) Then
            txtbounsFixedPrice.Enabled = True
        ElseIf (RB_FixedPrice.Checked = False) Then
            txtbounsFixedPrice.Enabled = False
        Else
        End If
    End Sub
    '*****************************************************
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    '*****************************************************
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        ' Switches to editing, then proposes the next condition number. For example, if
        ' GetMaxConditionNo returns 7, the box shows 8 and is selected so that typing replaces it.
        EnableControls()
        opr = 1
        txtActiveG_ID.Focus()
        txtActiveG_ID.Text = objCondition.GetMaxConditionNo() + 1
        txtActiveG_ID.SelectAll()
        PnlGroupItem.Enabled = True
        PnlSelectedItem.Enabled = True
    End Sub
    '*****************************************************
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        ' Unlike New, Update also turns on Refresh, which is the way out of editing because Exit
        ' is disabled.
        btn_StripDelete.Enabled = False
        btn_StripNew.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripRefresh.Enabled = True
        btn_StripSave.Enabled = True
        EnableControls()
        opr = 2
    End Sub
    '*****************************************************
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click

        Dim msgRes As MsgBoxResult
        ' The dialog defaults to No. Its DialogResult is cast to MsgBoxResult, whose Yes value is
        ' the same number as DialogResult.Yes.
        msgRes = CType(MessageBox.Show(CStr(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete")), CStr(SharedFunction.ChangeMessages("DeleteRecord")), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2), MsgBoxResult)
        If (msgRes = MsgBoxResult.Yes) Then
            ' Removes the selected offer's condition items, then its conditions, then its gift
            ' rows, all keyed by the offer id.
            objCondition.Offer_Delete_Condition_ItemsByOfferNo(cmbNameOffer.SelectedValue)
            objCondition.Offer_Delete_ConditionByOfferNo(cmbNameOffer.SelectedValue)
            objCondition.OfferDeleteGiftQty(cmbNameOffer.SelectedValue)
            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("DeleteSuccessfully")), False, 0)
            Msg.ShowDialog()
            ClearComponetns()
            cmbNameOffer.SelectedValue = -1
            btn_StripDelete.Enabled = False
            btn_StripUpdate.Enabled = False
            btn_StripSave.Enabled = True
        End If
        ' Runs on both answers and ends with New and Exit enabled and Update, Delete and Save
        ' disabled.
        EnableButtons()
    End Sub
    '*****************************************************
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' Validation comes first. When no offer is selected, nothing is written whatever opr
        ' holds.
        If checkData() = False Then Exit Sub
        If opr = 1 Then
            AddNewRecord()
        ElseIf opr = 2 Then
            UpdateOffer()
        End If
    End Sub
    '*****************************************************
    Private Sub UpdateOffer()
        Dim msgRes As MsgBoxResult

        msgRes = CType(MessageBox.Show(CStr(SharedFunction.ChangeMessages("AreYouSureYouWantToUpdateInformation")), CStr(SharedFunction.ChangeMessages("Edit")), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2), MsgBoxResult)
        If (msgRes = MsgBoxResult.Yes) Then

            ' Rewrites the items of the condition whose number is in txtActiveG_ID. Quantity and
            ' offer price come from the grid cells, and the quantity mode comes from NumberProduct
            ' (1, 2, or 0 when neither radio is checked).
            For i = 0 To dtTableInformation.Rows.Count - 1
                objCondition.OfferUpdateConditionsItems(cmbNameOffer.SelectedValue, Val(txtActiveG_ID.Text), dtTableInformation.Rows(i)("Barcod"), GV_ItemProduct.Rows(i).Cells("Qty").EditedFormattedValue, GV_ItemProduct.Rows(i).Cells("ProductPriceOffer").EditedFormattedValue, Val(NumberProduct()), Cb_AllowShowAllProduct.Checked)
            Next
            ' Conditions are updated the same way they are inserted, with Required and OfferOrder
            ' read from the grid's edited values.
            For i = 0 To dtTableCondition.Rows.Count - 1
                objCondition.OfferUpdateConditions(cmbNameOffer.SelectedValue, dtTableCondition.Rows(i)("No"), dtTableCondition.Rows(i)("Condition"), GV_Condition.Rows(i).Cells("Col_Required").EditedFormattedValue, GV_Condition.Rows(i).Cells("Col_OfferOrder").EditedFormattedValue)
            Next

            ' The update calls pass the gift flags and price settings but not the three
            ' gift-choice radios or the same-item discount that the insert passes.
            If CK_ProductOnGift.Checked = True Then
                For j = 0 To dtTableGiftProduct.Rows.Count() - 1
                    objCondition.OfferUpdateGiftQty(cmbNameOffer.SelectedValue, dtTableGiftProduct.Rows(j)("Barcod"), dtTableGiftProduct.Rows(j)("Quantity"), dtTableGiftProduct.Rows(j)("PriceOffer"), Val(GfitPrice()), Val(txtbounsFixedPrice.Text), Val(txtPerDiscount.Text), CKPriceOnGift.Checked, CK_ProductOnGift.Checked)
                Next
            ElseIf CKPriceOnGift.Checked Then
                objCondition.OfferUpdateGiftQty(cmbNameOffer.SelectedValue, Val(txtGiftProductBarcod.Text.Trim()), Val(txtGiftQty.Text.Trim()), Val(txtPriceGift.Text.Trim()), Val(GfitPrice()), Val(txtbounsFixedPrice.Text), Val(txtPerDiscount.Text), CKPriceOnGift.Checked, CK_ProductOnGift.Checked)
            End If


            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("UpdateSuccessfully")), False, 0)
            Msg.ShowDialog()
            ' After the update the form returns to idle with no offer selected and empty working
            ' tables.
            cmbNameOffer.SelectedValue = -1
            ClearComponetns()
            DisableControls()
            txtActiveG_ID.Clear()
        End If
    End Sub
    '*****************************************************
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        ' Leaves editing without saving: the form goes back to idle, Save, Update and Delete are
        ' switched off, and the working tables are emptied.
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        cmbNameOffer.SelectedValue = -1
    End Sub

    ''' <summary>
    ''' Column order matters because every Rows.Add on this table passes values by position:
    ''' barcode, name, unit price, quantity, cost, offer price, subcategory.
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
    Private Sub CheckBox1_CheckedChanged_1(sender As Object, e As EventArgs) Handles Cb_AllowShowAllProduct.CheckedChanged
        ' Checking the box replaces the item list with every product. Quantity is filled from the
        ' product's current stock, and both cost and offer price come from P_Price2. Unchecking
        ' the box empties the list.
        dtTableInformation.Rows.Clear()
        Dim dtProduct As DataTable
        dtProduct = objCondition.selectProduct(CompanyIncludeTax, SalePriceType)
        If (Cb_AllowShowAllProduct.Checked = True) Then
            If (dtProduct.Rows.Count() > 0) Then
                For i = 0 To dtProduct.Rows.Count() - 1
                    dtTableInformation.Rows.Add(dtProduct.Rows(i)("P_Barcode"), dtProduct.Rows(i)("P_ADesc"), dtProduct.Rows(i)("P_Price1"), dtProduct.Rows(i)("P_Current_Qnty"), dtProduct.Rows(i)("P_Price2"), dtProduct.Rows(i)("P_Price2"), dtProduct.Rows(i)("P_SubCat_No"))
                Next
            End If
        ElseIf (Cb_AllowShowAllProduct.Checked = False) Then
            dtTableInformation.Rows.Clear()
        End If
    End Sub
    '*****************************************************
    Private Sub CKProductOnGift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK_ProductOnGift.CheckedChanged
        ' Checking the box opens the gift-product inputs. Unchecking clears them, empties the gift
        ' table and reselects RB_SelectedItem, so a later check starts from the selected-item
        ' mode.
        If CK_ProductOnGift.Checked = True Then
            txtGiftProductBarcod.Enabled = True
            cmbProductGift.Enabled = True

            txtGiftQty.Enabled = True
            txtPriceGift.Enabled = True
            Btn_InsertProduct.Enabled = True
            RB_SelectedItem.Enabled = True
            RB_SameItem.Enabled = True
            RB_CustomerChoose.Enabled = True
            GV_ProductsGift.Enabled = True
            txtSameItemDiscount.Enabled = True

        ElseIf CK_ProductOnGift.Checked = False Then
            txtGiftProductBarcod.Clear()
            cmbProductGift.SelectedIndex = -1

            txtGiftQty.Clear()
            txtPriceGift.Clear()
            dtTableGiftProduct.Rows.Clear()
            RB_SelectedItem.Checked = True
            txtGiftProductBarcod.Enabled = False
            cmbProductGift.Enabled = False

            txtGiftQty.Enabled = False
            txtPriceGift.Enabled = False
            Btn_InsertProduct.Enabled = False
            RB_SelectedItem.Enabled = False
            RB_SameItem.Enabled = False
            RB_CustomerChoose.Enabled = False
            GV_ProductsGift.Enabled = False
            txtSameItemDiscount.Enabled = False


        End If
    End Sub
    '*****************************************************
    Private Sub CKPriceOnGift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKPriceOnGift.CheckedChanged
        ' Unchecking also clears the fixed price and discount, so stale values are not written
        ' with a disabled price mode.
        If (CKPriceOnGift.Checked = True) Then
            Panel2.Enabled = True
        ElseIf (CKPriceOnGift.Checked = False) Then
            txtbounsFixedPrice.Clear()
            txtPerDiscount.Clear()
            Panel2.Enabled = False
        End If
    End Sub
    '*****************************************************
    Private Sub RadioDiscountGift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_Disc.CheckedChanged
        If (RB_Disc.Checked = True) Then
            txtPerDiscount.Enabled = True
        ElseIf (RB_Disc.Checked = False) Then
            txtPerDiscount.Enabled = False
        Else
        End If
    End Sub
    '*****************************************************
    Private Sub gvCondition_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV_Condition.CellContentClick
    End Sub


    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles lbl_ItemName.Click

    End Sub

    ''' <summary>
    ''' Adds every product of the chosen subcategory with quantity 1, but only when no row already
    ''' in the list has that subcategory. For example, with subcategory 4 selected and one existing
    ''' row whose P_SubCat_No is 4, cont becomes 1 and nothing is added.
    ''' </summary>
    Private Sub btnSubCat_Click(sender As Object, e As EventArgs) Handles Btn_InsertGroup.Click

        Dim cont As Integer = 0

        If (cmbSubCat.SelectedIndex = -1) Then
            Exit Sub
        End If

        Dim dtProduct As New DataTable
        dtProduct = objCondition.SelectAllProductInformations_ByID(cmbSubCat.SelectedValue, CompanyIncludeTax, SalePriceType, CompID, LocalBranchNo)

        If GV_ItemProduct.Rows.Count > 0 Then
            For j As Integer = 0 To GV_ItemProduct.Rows.Count - 1
                If (cmbSubCat.SelectedValue = dtTableInformation.Rows(j)("P_SubCat_No")) Then
                    cont = cont + 1
                End If
            Next

            If (cont = 0) Then
                If dtProduct.Rows.Count > 0 Then
                    For j As Integer = 0 To dtProduct.Rows.Count - 1
                        ' Quantity is passed as the text "1"; the Double column type converts it
                        ' when the row is added.
                        dtTableInformation.Rows.Add(dtProduct.Rows(j)("P_Barcode"), dtProduct.Rows(j)("P_ADesc"), dtProduct.Rows(j)("P_Price1"), "1", dtProduct.Rows(j)("P_Price2"), dtProduct.Rows(j)("P_Price2"), dtProduct.Rows(j)("P_SubCat_No"))
                    Next
                End If
            End If
        Else
            If dtProduct.Rows.Count > 0 Then
                For j As Integer = 0 To dtProduct.Rows.Count - 1
                    dtTableInformation.Rows.Add(dtProduct.Rows(j)("P_Barcode"), dtProduct.Rows(j)("P_ADesc"), dtProduct.Rows(j)("P_Price1"), "1", dtProduct.Rows(j)("P_Price2"), dtProduct.Rows(j)("P_Price2"), dtProduct.Rows(j)("P_SubCat_No"))
                Next
            End If

        End If


    End Sub
    '*****************************************************
    Private Sub btnInsertProduct_Click(sender As Object, e As EventArgs) Handles Btn_InsertItem.Click
        ' A quantity is required before anything is looked up, and a product must be selected in
        ' the combo.
        If txtQtyOffer.Text.Trim = "" Then


            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("Pleaseenterquantityoffer")), False, 0)
            Msg.ShowDialog()
            txtQtyOffer.Focus()
            Exit Sub
        End If


        Dim cont As Integer = 0

        If (cmbNameProduct.SelectedIndex = -1) Then
            Exit Sub
        End If

        Dim dtProduct As New DataTable
        dtProduct = objCondition.selectProductByBarcod(cmbNameProduct.SelectedValue, CompanyIncludeTax, SalePriceType)

        If GV_ItemProduct.Rows.Count > 0 Then
            For j As Integer = 0 To GV_ItemProduct.Rows.Count - 1
                ' Counts rows that already hold the selected barcode; any match (cont > 0) skips
                ' the add, so a product appears at most once per list.
                If (cmbNameProduct.SelectedValue = dtTableInformation.Rows(j)("Barcod")) Then
                    cont = cont + 1
                End If
            Next

            If (cont = 0) Then
                If dtProduct.Rows.Count > 0 Then
                    For j As Integer = 0 To dtProduct.Rows.Count - 1
                        ' The quantity text goes into the Double column as typed; the KeyPress
                        ' filter below limits what can be typed into that box.
                        dtTableInformation.Rows.Add(dtProduct.Rows(j)("P_Barcode"), dtProduct.Rows(j)("P_ADesc"), dtProduct.Rows(j)("P_Price1"), txtQtyOffer.Text, dtProduct.Rows(j)("P_Price2"), dtProduct.Rows(j)("P_Price2"), dtProduct.Rows(j)("P_SubCat_No"))
                    Next
                End If
            End If
        Else
            If dtProduct.Rows.Count > 0 Then
                For j As Integer = 0 To dtProduct.Rows.Count - 1
                    dtTableInformation.Rows.Add(dtProduct.Rows(j)("P_Barcode"), dtProduct.Rows(j)("P_ADesc"), dtProduct.Rows(j)("P_Price1"), txtQtyOffer.Text, dtProduct.Rows(j)("P_Price2"), dtProduct.Rows(j)("P_Price2"), dtProduct.Rows(j)("P_SubCat_No"))
                Next
            End If

        End If

    End Sub
    '*****************************************************
    Private Sub txtOfferPrice_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtQtyOffer.KeyPress
        numeric_(txtQtyOffer, e, ValidType.Dob)
    End Sub

    Private Sub txtGiftQty_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtGiftQty.KeyPress
        numeric_(txtGiftQty, e, ValidType.Dob)
    End Sub

    Private Sub txtPriceGift_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtPriceGift.KeyPress
        numeric_(txtPriceGift, e, ValidType.Dob)
    End Sub
    Private Sub txtbounsFixedPrice_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtbounsFixedPrice.KeyPress
        numeric_(txtbounsFixedPrice, e, ValidType.Dob)
    End Sub

    Private Sub txtBarcod_TextChanged(sender As Object, e As EventArgs) Handles txtBarcod.TextChanged
        ' Keeps the combo in step with a typed barcode. A barcode that matches no product leaves
        ' the combo without a selection.
        cmbNameProduct.SelectedValue = txtBarcod.Text
    End Sub

    Private Sub cmbNameProduct_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbNameProduct.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only on a user pick, so writing the barcode box here
        ' re-triggers TextChanged without looping back into this handler. A value of "0" is not
        ' copied.
        If cmbNameProduct.SelectedValue IsNot Nothing AndAlso cmbNameProduct.SelectedValue.ToString <> "0" Then
            txtBarcod.Text = cmbNameProduct.SelectedValue
        End If
    End Sub
    '*****************************************************
    Private Function NumberProduct() As Integer

        ' Returns 1 for "all products", 2 for "at least one", and the Integer default 0 when
        ' neither radio is checked.
        Dim Result As Integer

        If (RB_SelectAllProduct.Checked = True) Then
            Result = 1

        ElseIf (RB_SelectAtLeastOne.Checked = True) Then
            Result = 2
        End If

        Return Result
    End Function
    '*****************************************************
    Private Function GfitPrice() As Integer

        ' Returns the price-mode code: 1 fixed price, 2 discount, 3 calculated from the offer
        ' products, 4 none. Codes 1 to 3 are the values matched on Gift_ModePrice when an offer is
        ' loaded.
        Dim Result As Integer

        If (RB_FixedPrice.Checked = True) Then
            Result = 1
        ElseIf (RB_Disc.Checked = True) Then
            Result = 2
        ElseIf (RB_CalcPriceProductOffer.Checked = True) Then
            Result = 3
        Else
            Result = 4
        End If
        Return Result

    End Function
    '*****************************************************
    Private Sub CreatTableOfCondition(ByRef dtTable As DataTable)
        ' btnInsertCondition_Click adds only No and Condition, so Required and OfferOrder start
        ' empty in the table and are later read from the grid cells on save.
        dtTable = New DataTable
        dtTable.Columns.Add("No", GetType(Integer))
        dtTable.Columns.Add("Condition", GetType(String))
        dtTable.Columns.Add("Required", GetType(Boolean))
        dtTable.Columns.Add("OfferOrder", GetType(Double))
    End Sub
    '*****************************************************
    Private Sub btnInsertCondition_Click(sender As Object, e As EventArgs) Handles Btn_InsertCondition.Click
        ' Condition text is required. The condition is added only when the item list is not empty
        ' and its number is not already in the condition table.
        If txtActiveG_AName.Text.Trim = "" Then


            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("PleaseenterCondition")), False, 0)
            Msg.ShowDialog()
            txtActiveG_AName.Focus()
            Exit Sub
        End If

        Dim cont As Integer = 0
        If dtTableInformation.Rows.Count() > 0 Then
            If GV_Condition.Rows.Count > 0 Then
                For k = 0 To GV_Condition.Rows.Count - 1
                    If (Val(txtActiveG_ID.Text) = dtTableCondition.Rows(k)("No")) Then
                        cont = cont + 1
                    End If
                Next
                If (cont = 0) Then
                    ' The condition row stays in memory until Save, but its items are written to
                    ' storage right away below under this condition number and the selected offer.
                    dtTableCondition.Rows.Add(Val(txtActiveG_ID.Text), txtActiveG_AName.Text)

                    For i = 0 To dtTableInformation.Rows.Count - 1
                        objCondition.OfferInsertConditionItems(cmbNameOffer.SelectedValue, Val(txtActiveG_ID.Text), dtTableInformation.Rows(i)("Barcod"), GV_ItemProduct.Rows(i).Cells("Qty").EditedFormattedValue, GV_ItemProduct.Rows(i).Cells("ProductPriceOffer").EditedFormattedValue, Val(NumberProduct()), Cb_AllowShowAllProduct.Checked)
                    Next
                End If

            Else
                dtTableCondition.Rows.Add(Val(txtActiveG_ID.Text), txtActiveG_AName.Text)

                For i = 0 To dtTableInformation.Rows.Count - 1
                    objCondition.OfferInsertConditionItems(cmbNameOffer.SelectedValue, Val(txtActiveG_ID.Text), dtTableInformation.Rows(i)("Barcod"), GV_ItemProduct.Rows(i).Cells("Qty").EditedFormattedValue, GV_ItemProduct.Rows(i).Cells("ProductPriceOffer").EditedFormattedValue, Val(NumberProduct()), Cb_AllowShowAllProduct.Checked)
                Next
            End If
        End If

        ' This value is wiped on the next line and set again after the reset, so the box ends with
        ' GetMaxConditionNo() + 1.
        txtActiveG_ID.Text = objCondition.GetMaxConditionNo() + 1


        txtActiveG_ID.Clear()
        txtActiveG_AName.Clear()
        ' Resets the item inputs for the next condition. This runs even when nothing was added,
        ' for example when the item list was empty.
        Cb_AllowShowAllProduct.Checked = False
        cmbSubCat.SelectedIndex = -1
        RB_SelectAtLeastOne.Checked = False
        dtTableInformation.Rows.Clear()
        txtActiveG_ID.Text = objCondition.GetMaxConditionNo() + 1
        cmbSubCat.SelectedIndex = -1
        txtBarcod.Clear()
        cmbNameProduct.SelectedIndex = -1
        txtQtyOffer.Clear()

    End Sub

    Private Sub cmbNameOffer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameOffer.SelectedIndexChanged

    End Sub

    Private Sub cmbNameOffer_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbNameOffer.SelectionChangeCommitted


        ' EnableControls runs after the pick, so GroupBox1 opens because an offer is now selected;
        ' ClearComponetns then empties the working tables before they are reloaded.
        EnableControls()
        ClearComponetns()

        Dim dtTable_Condition As DataTable

        ' Values are passed by position in the condition table's column order: number,
        ' description, required flag, order.
        dtTable_Condition = objCondition.selectOfferCondition_Items_ByOfferNo(cmbNameOffer.SelectedValue)
        If dtTable_Condition.Rows.Count() > 0 Then
            For i = 0 To (dtTable_Condition.Rows.Count() - 1)

                dtTableCondition.Rows.Add(dtTable_Condition.Rows(i)("Condition_No"), dtTable_Condition.Rows(i)("Condition_Descreption"),
                                      dtTable_Condition.Rows(i)("Col_Required"), dtTable_Condition.Rows(i)("Condition_Order"))

            Next i
        End If

        Dim dtConditions As DataTable
        ' One row is returned per gift product. The price-gift settings are read from row 0 only,
        ' while gift products are read from every row.
        dtConditions = objCondition.selectOfferConditions_ByOffer_No(cmbNameOffer.SelectedValue)
        If dtConditions.Rows.Count() > 0 Then


            ' Modes 1 and 2 also restore their input value; mode 3 only checks its radio, and any
            ' other code leaves the price radios unchecked.
            If dtConditions.Rows(0)("Gift_On_Price") = True Then
                CKPriceOnGift.Checked = dtConditions.Rows(0)("Gift_On_Price")

                '********************


                Select Case Val(dtConditions.Rows(0)("Gift_ModePrice"))
                    Case 1

                        RB_FixedPrice.Checked = True
                        txtbounsFixedPrice.Text = dtConditions.Rows(0)("Total_Offer_Price")


                    Case 2
                        RB_Disc.Checked = True
                        txtPerDiscount.Text = dtConditions.Rows(0)("Offer_Discount_Per")

                    Case 3
                        RB_CalcPriceProductOffer.Checked = True


                End Select

            End If

            ' Each gift barcode is looked up to fill in the name, unit price and cost; quantity
            ' and offer price come from the stored gift row.
            If dtConditions.Rows(0)("Gift_On_Qty") = True Then

                CK_ProductOnGift.Checked = dtConditions.Rows(0)("Gift_On_Qty")

                Dim dtProduct As DataTable
                For i = 0 To dtConditions.Rows.Count() - 1
                    dtProduct = objCondition.selectProductByBarcod(dtConditions.Rows(i)("P_Barcode_Gift"), CompanyIncludeTax, SalePriceType)
                    dtTableGiftProduct.Rows.Add(dtConditions.Rows(i)("P_Barcode_Gift"), dtProduct.Rows(0)("P_ADesc"), dtConditions.Rows(i)("Qty_Gift"), dtProduct.Rows(0)("P_Price1"), dtProduct.Rows(0)("P_Price2"), dtConditions.Rows(i)("Price_Gift"))

                Next i
            End If
        End If

        ' Both tables non-empty means the offer already has saved data: the form shows it
        ' read-only with Update and Delete available and Save off.
        If dtConditions.Rows.Count() > 0 And dtTable_Condition.Rows.Count() > 0 Then
            btn_StripSave.Enabled = False
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            GroupBox1.Enabled = False
        Else
            ' Otherwise the offer is set up for fresh entry: every input and table is reset and
            ' the next condition number is proposed, with Save still on from EnableControls.
            txtActiveG_ID.Clear()
            txtActiveG_AName.Clear()
            dtTableCondition.Rows.Clear()
            dtTableGiftProduct.Rows.Clear()
            dtTableInformation.Rows.Clear()
            ' ************************************************

            txtActiveG_ID.Clear()
            txtActiveG_AName.Clear()
            Cb_AllowShowAllProduct.Checked = False
            cmbSubCat.SelectedIndex = -1

            txtBarcod.Clear()
            cmbNameProduct.SelectedIndex = -1


            txtQtyOffer.Clear()
            RB_SelectAtLeastOne.Checked = False
            CKPriceOnGift.Checked = False
            RB_FixedPrice.Checked = False
            RB_CalcPriceProductOffer.Checked = False
            RB_Disc.Checked = False
            txtbounsFixedPrice.Clear()
            txtPerDiscount.Clear()
            CK_ProductOnGift.Checked = False
            txtGiftProductBarcod.Clear()
            cmbProductGift.SelectedIndex = -1
            txtGiftQty.Clear()
            txtPriceGift.Clear()
            dtTableCondition.Rows.Clear()
            dtTableInformation.Rows.Clear()
            dtTableGiftProduct.Rows.Clear()
            txtActiveG_ID.Text = objCondition.GetMaxConditionNo() + 1

        End If
    End Sub

    ''' <summary>
    ''' Rows.Add on this table passes values by position: barcode, name, quantity, unit price, cost,
    ''' offer price.
    ''' </summary>
    Private Sub CreatTableOfGiftOffer(ByRef dtTable As DataTable)
        dtTable = New DataTable
        dtTable.Columns.Add("Barcod", GetType(String))
        dtTable.Columns.Add("Product", GetType(String))
        dtTable.Columns.Add("Quantity", GetType(Double))
        dtTable.Columns.Add("UnitPrice", GetType(Double))
        dtTable.Columns.Add("Cost", GetType(Double))
        dtTable.Columns.Add("PriceOffer", GetType(Double))
    End Sub
    '*****************************************************
    Private Sub btnInsertProductGift_Click(sender As Object, e As EventArgs) Handles Btn_InsertProduct.Click
        ' A gift quantity and a gift price are both required. A product must also be selected,
        ' otherwise only the inputs are reset.
        If txtGiftQty.Text.Trim = "" Then


            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("Pleaseenterquantityoffer")), False, 0)
            Msg.ShowDialog()
            txtGiftQty.Focus()
            Exit Sub
        End If
        If txtPriceGift.Text.Trim = "" Then


            Dim Msg As New frm_Msg(CStr(SharedFunction.ChangeMessages("Pleaseenterpriceoffer")), False, 0)
            Msg.ShowDialog()
            txtPriceGift.Focus()
            Exit Sub
        End If


        Dim cont As Integer = 0

        If (cmbProductGift.SelectedIndex <> -1) Then

            Dim dtProduct As New DataTable
            dtProduct = objCondition.selectProductByBarcod(cmbProductGift.SelectedValue, CompanyIncludeTax, SalePriceType)

            If GV_ProductsGift.Rows.Count > 0 Then
                For j As Integer = 0 To GV_ProductsGift.Rows.Count - 1
                    ' A barcode already in the gift list is skipped, so each gift product is
                    ' listed at most once.
                    If (cmbProductGift.SelectedValue = dtTableGiftProduct.Rows(j)("Barcod")) Then
                        cont = cont + 1
                    End If
                Next

                If (cont = 0) Then
                    If dtProduct.Rows.Count > 0 Then
                        For j As Integer = 0 To dtProduct.Rows.Count - 1
                            dtTableGiftProduct.Rows.Add(dtProduct.Rows(j)("P_Barcode"), dtProduct.Rows(j)("P_ADesc"), txtGiftQty.Text, dtProduct.Rows(j)("P_Price1"), dtProduct.Rows(j)("P_Price2"), txtPriceGift.Text)
                        Next
                    End If
                End If
            Else
                If dtProduct.Rows.Count > 0 Then
                    For j As Integer = 0 To dtProduct.Rows.Count - 1
                        dtTableGiftProduct.Rows.Add(dtProduct.Rows(j)("P_Barcode"), dtProduct.Rows(j)("P_ADesc"), txtGiftQty.Text, dtProduct.Rows(j)("P_Price1"), dtProduct.Rows(j)("P_Price2"), txtPriceGift.Text)
                    Next
                End If

            End If
        End If

        ' The gift inputs are reset after every attempt, whether or not a row was added.
        txtGiftProductBarcod.Text = ""
        cmbProductGift.Text = ""
        txtGiftQty.Text = ""
        txtPriceGift.Text = ""
        txtGiftProductBarcod.Focus()


    End Sub
    '*****************************************************
    Private Sub txtPerDiscount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPerDiscount.KeyPress
        numeric_(txtPerDiscount, e, ValidType.Dob)
    End Sub

    Private Sub cmbProductGift_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbProductGift.SelectionChangeCommitted
        ' Same sync as the item combo: a user pick copies the barcode into the box, and a typed
        ' barcode reselects the combo.
        If cmbProductGift.SelectedValue IsNot Nothing AndAlso cmbProductGift.SelectedValue.ToString <> "0" Then
            txtGiftProductBarcod.Text = cmbProductGift.SelectedValue
        End If
    End Sub

    Private Sub txtGiftProductBarcod_TextChanged(sender As Object, e As EventArgs) Handles txtGiftProductBarcod.TextChanged
        cmbProductGift.SelectedValue = txtGiftProductBarcod.Text
    End Sub

    Private Sub gvProductsGift_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles GV_ProductsGift.RowEnter
        Dim index As Integer

        index = e.RowIndex
        ' Copies the entered gift row back into the inputs. The row count check keeps an empty
        ' table from being indexed.
        If (dtTableGiftProduct.Rows.Count() > 0) Then
            cmbProductGift.SelectedValue = dtTableGiftProduct.Rows(index)("Barcod")
            txtGiftProductBarcod.Text = dtTableGiftProduct.Rows(index)("Barcod")
            txtGiftQty.Text = dtTableGiftProduct.Rows(index)("Quantity")
            txtPriceGift.Text = dtTableGiftProduct.Rows(index)("PriceOffer")

        End If

    End Sub
    '*****************************************************
    Private Sub gvCondition_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles GV_Condition.RowEnter
        Dim Index As Integer = e.RowIndex
        Dim dtTable As DataTable
        Dim dtConditionItem As DataTable
        ' Loads the entered condition's items from storage. Quantity and offer price come from the
        ' stored item, while name, unit price, cost and subcategory come from a fresh product
        ' lookup.
        If dtTableCondition.Rows.Count() > 0 Then
            dtTable = objCondition.selectOfferConditions_ByCondition_No(dtTableCondition.Rows(Index)("No"), CompanyIncludeTax, SalePriceType)

            If dtTable.Rows.Count > 0 Then
                txtActiveG_ID.Text = dtTableCondition.Rows(Index)("No")
                txtActiveG_AName.Text = dtTableCondition.Rows(Index)("Condition")
                dtTableInformation.Rows.Clear()
                For i As Integer = 0 To dtTable.Rows.Count - 1
                    dtConditionItem = objCondition.selectProductByBarcod(dtTable.Rows(i)("P_Barcode"), CompanyIncludeTax, SalePriceType)
                    dtTableInformation.Rows.Add(dtTable.Rows(i)("P_Barcode"), dtConditionItem.Rows(0)("P_ADesc"), dtConditionItem.Rows(0)("P_Price1"), dtTable.Rows(i)("Qty"), dtConditionItem.Rows(0)("P_Price2"), dtTable.Rows(i)("Price"), dtConditionItem.Rows(0)("P_SubCat_No"))

                Next

                ' The quantity mode is read from the first item only: 1 checks "all products", 2
                ' checks "at least one", and any other value leaves the radios as they are.
                Select Case Val(dtTable.Rows(0)("Offer_Qty_Mode"))

                    Case 1
                        RB_SelectAllProduct.Checked = True


                    Case 2
                        RB_SelectAtLeastOne.Checked = True

                End Select
            End If
        End If
    End Sub
    '*****************************************************
    Private Sub txtPerDiscount_TextChanged(sender As Object, e As EventArgs) Handles txtPerDiscount.TextChanged
        ' Keeps the percentage below 100 by dropping the last character. Typing "100" leaves "10";
        ' pasting "1000" gives "100", and the TextChanged raised by that change trims it again to
        ' "10".
        If Val(txtPerDiscount.Text) >= 100 Then
            txtPerDiscount.Text = txtPerDiscount.Text.Substring(0, txtPerDiscount.Text.Length - 1)
            txtPerDiscount.SelectAll()
        End If
    End Sub

    Private Sub GroupBox5_Enter(sender As Object, e As EventArgs) Handles GroupBox5.Enter

    End Sub
    '*****************************************************
    Private Sub rdoSameItem_CheckedChanged(sender As Object, e As EventArgs) Handles RB_SameItem.CheckedChanged
        ' Same-item mode shows the discount box and hides the manual gift-product inputs; leaving
        ' the mode restores them and shows the gift grid.
        If RB_SameItem.Checked = True Then
            txtSameItemDiscount.Visible = True
            lbl_CustomerChoose.Visible = True
            Label14.Visible = True
            lbl_ItemCode1.Visible = False
            txtGiftProductBarcod.Visible = False
            lbl_ItemName1.Visible = False
            cmbProductGift.Visible = False
            lbl_Qty.Visible = False
            txtGiftQty.Visible = False
            lbl_ItemPriceOffer.Visible = False
            txtPriceGift.Visible = False
            Btn_InsertProduct.Visible = False

            txtSameItemDiscount.Focus()

        Else
            txtSameItemDiscount.Visible = False
            lbl_CustomerChoose.Visible = False
            Label14.Visible = False

            lbl_ItemCode1.Visible = True
            txtGiftProductBarcod.Visible = True
            lbl_ItemName1.Visible = True
            cmbProductGift.Visible = True
            lbl_Qty.Visible = True
            txtGiftQty.Visible = True
            lbl_ItemPriceOffer.Visible = True
            txtPriceGift.Visible = True
            Btn_InsertProduct.Visible = True
            GV_ProductsGift.Visible = True
        End If
    End Sub

    Private Sub txtSameItemDiscount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSameItemDiscount.KeyPress
        numeric_(txtSameItemDiscount, e, ValidType.Dob)
    End Sub

    Private Sub txtSameItemDiscount_TextChanged(sender As Object, e As EventArgs) Handles txtSameItemDiscount.TextChanged

    End Sub

    Private Sub txtSameItemDiscount_Validating(sender As Object, e As CancelEventArgs) Handles txtSameItemDiscount.Validating
        ' When the discount is at most 100 and a condition row is current, the gift table is
        ' rebuilt from that condition's items, each priced at Price less the discount. For
        ' example, Price 50 at 20 gives 50 - 50*20/100 = 40. An empty box counts as 0, which keeps
        ' the full price. e.Cancel is never set, so focus leaves the box even above 100.
        If Val(txtSameItemDiscount.Text) <= 100 AndAlso GV_Condition.CurrentCell IsNot Nothing Then
            Dim dtConditionProduct As DataTable
            dtConditionProduct =
            objCondition.selectOfferConditions_ByCondition_No(GV_Condition.Rows(GV_Condition.CurrentCell.RowIndex).Cells("Col_CondNo").Value, CompanyIncludeTax, SalePriceType)
            If dtConditionProduct.Rows.Count > 0 Then

                dtTableGiftProduct.Rows.Clear()
                For i As Integer = 0 To dtConditionProduct.Rows.Count - 1
                    dtTableGiftProduct.Rows.Add(dtConditionProduct.Rows(i)("Col_Barcode"), dtConditionProduct.Rows(i)("P_ADesc"), dtConditionProduct.Rows(i)("Qty"), Val((dtConditionProduct.Rows(i)("P_Price1"))), Val((dtConditionProduct.Rows(i)("P_Cost"))), ((Val((dtConditionProduct.Rows(i)("Price")))) - ((Val((dtConditionProduct.Rows(i)("Price")))) * (Val(txtSameItemDiscount.Text)) / 100)))

                Next
            End If
        End If
    End Sub
End Class
