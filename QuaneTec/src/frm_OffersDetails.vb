' Maintains the conditions and gifts attached to an existing offer, using three in-memory
' DataTables (conditions, the products of the condition being edited, and gift products) bound to
' grids. Load builds the tables, fills the combo boxes and locks the form, so New is the way in.
' Picking an offer then loads its stored conditions and gift settings. Insert Condition writes the
' current condition's products to the store at once, while the condition rows and gift rows are
' written only on Save. Save adds or updates depending on the opr value set by New or Update.
' Every read and write goes through objCondition, and product lookups always pass
' CompanyIncludeTax and SalePriceType.
Imports POSBuissnes
Public Class frm_OffersDetails
    Dim objOffer As New Offer
    ''' <summary>
    ''' Every read and write on this form goes through this object: lookups, the immediate item
    ''' writes, and the Save, Update and Delete calls.
    ''' </summary>
    Dim objCondition As New OfferDetails

    ''' <summary>
    ''' Operation mode read by Save: btnNew sets 1 (insert) and btnUpdate sets 2 (update). It starts
    ''' at 0, and while it is 0 Save passes checkData and then does nothing.
    ''' </summary>
    Dim opr As Integer
    ''' <summary>
    ''' Products of the condition being edited, bound to gvItemProduct. Several loops index this
    ''' table with gvItemProduct row numbers, so grid rows and table rows must stay in the same
    ''' order.
    ''' </summary>
    Dim dtTableInformation As DataTable
    ''' <summary>
    ''' One row per condition of the selected offer, bound to gvCondition and written to the store
    ''' on Save.
    ''' </summary>
    Dim dtTableCondition As DataTable
    ''' <summary>
    ''' Gift products of the offer, bound to gvProductsGift. The gift loops on Save and Update read
    ''' their values from here.
    ''' </summary>
    Dim dtTableGiftProduct As DataTable
    ''' <summary>
    ''' Read in Load from the company record and passed to every product query. If that record has
    ''' no rows it stays False.
    ''' </summary>
    Dim CompanyIncludeTax As Boolean
    Public Sub New()
        ' Runs before InitializeComponent, while the designer controls do not exist yet. Text on
        ' the controls is translated later, in Load.
        ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub FillSubCat()
        cmbSubCat.DataSource = objCondition.GetAllSubCategoryInformations
        cmbSubCat.ValueMember = "Sub_Cat_ID"
        cmbSubCat.DisplayMember = "Sub_Cat_ADesc"

        cmbSubCat.SelectedIndex = -1
    End Sub
    Private Sub FillOffers()

        ' Offers are limited to the current company and local branch. The column shown follows the
        ' interface language, while the value is always Offer_Id.
        cmbNameOffer.DataSource = Offer.SelectOffer(CompID, LocalBranchNo)
        cmbNameOffer.ValueMember = "Offer_Id"
        If InterfaceLanguage = InterfaceArabic Then
            cmbNameOffer.DisplayMember = "Offer_Name_A"
        Else
            cmbNameOffer.DisplayMember = "Offer_Name_E"
        End If
        ' No offer is selected at start. checkData and EnableControls both treat index -1 as "no
        ' offer chosen".
        cmbNameOffer.SelectedIndex = -1
    End Sub
    Private Sub FillProduct()
        ' Depends on CompanyIncludeTax, so Load must read the company flag before calling this.
        cmbNameProduct.DataSource = objCondition.selectProduct(CompanyIncludeTax, SalePriceType)
        cmbNameProduct.ValueMember = "P_Barcode"
        cmbNameProduct.DisplayMember = "P_ADesc"
        cmbNameProduct.SelectedIndex = -1

    End Sub
    Private Sub FillGiftOnProduct()

        ' Same product query as FillProduct, bound to its own result so the gift combo keeps a
        ' separate selection.
        cmbProductGift.DataSource = objCondition.selectProduct(CompanyIncludeTax, SalePriceType)
        cmbProductGift.ValueMember = "P_Barcode"
        cmbProductGift.DisplayMember = "P_ADesc"
        cmbProductGift.SelectedIndex = -1


    End Sub

    ''' <summary>
    ''' The only check is that an offer is chosen. When none is, the message is shown, focus moves
    ''' to the offer combo and the function reaches End Function, so VB returns the default False.
    ''' </summary>
    Private Function checkData() As Boolean
        Dim RValue As Boolean = True

        If cmbNameOffer.SelectedIndex = -1 Then
            Dim obj As New frm_Msg(ChangeMessages("Pleasechooseoffername"), False, 0)
            obj.ShowDialog()


            RValue = False
            cmbNameOffer.Focus()
        Else

            Return RValue
        End If
    End Function

    Private Sub frmOffersDetails_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether it comes from Exit or from the window's close box.
        Call VisibleBtn(Me, MdiParent)
    End Sub

    ''' <summary>
    ''' The order of steps matters: translations first, then the tax flag, then the three tables and
    ''' their grid bindings, then the combo fills (product lists need the flag), and finally the
    ''' form is locked.
    ''' </summary>
    Private Sub frmOffersDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dsIncludeTax As DataSet
        Call ChangeToolStripLanguage(ToolStrip2)
        Call ChangeLanguage(Me)
        Call ChangeLanguageGrid(gvItemProduct)
        Call ChangeLanguageGrid(gvCondition)
        Call ChangeLanguageGrid(gvProductsGift)
        ' Reads company record 1. Item(10) of the first row is converted to Boolean through its
        ' string form, so it must hold text such as True, False or a number.
        dsIncludeTax = Company.GetCompanyInformations_ByID(1)
        If dsIncludeTax.Tables(0).Rows.Count > 0 Then
            CompanyIncludeTax = dsIncludeTax.Tables(0).Rows(0).Item(10).ToString
        End If
        ' The Creat helpers take the field ByRef and replace it with a new table. Each grid must
        ' be bound after its helper has run.
        CreatTableOfCondition(dtTableCondition)
        gvCondition.DataSource = dtTableCondition
        CreatTableOfItem(dtTableInformation)
        gvItemProduct.DataSource = dtTableInformation
        CreatTableOfGiftOffer(dtTableGiftProduct)
        gvProductsGift.DataSource = dtTableGiftProduct
        FillOffers()
        FillSubCat()
        FillProduct()
        FillGiftOnProduct()
        ' Leaves only New and Exit usable and the offer combo disabled, so editing always starts
        ' from New.
        DisableControls()


    End Sub

    Private Sub cmbNameOffer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameOffer.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Called only when the user picks an offer. It reloads everything for that offer from the
    ''' store and clears any unsaved entries first.
    ''' </summary>
    Private Sub cmbNameOffer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameOffer.SelectionChangeCommitted
        EnableControls()
        ClearComponetns()
        Dim dtTableCondition1 As DataTable
        Dim DtTableGiftOffer As DataTable
        Dim dtTableOffer As DataTable
        ' Condition rows are copied into dtTableCondition in its column order: number,
        ' description, required flag, order.
        dtTableCondition1 = objCondition.selectOfferCondition_Items_ByOfferNo(cmbNameOffer.SelectedValue)
        If dtTableCondition1.Rows.Count > 0 Then
            For j = 0 To dtTableCondition1.Rows.Count - 1
                dtTableCondition.Rows.Add(dtTableCondition1.Rows(j).Item("Condition_No"), dtTableCondition1.Rows(j).Item("Condition_Descreption"), dtTableCondition1.Rows(j).Item("required"), dtTableCondition1.Rows(j).Item("Condition_Order"))
            Next
        End If
        dtTableOffer = objCondition.selectOfferConditions_ByOffer_No(cmbNameOffer.SelectedValue)
        If dtTableOffer.Rows.Count > 0 Then
            ' Setting CB_PriceOnGift fires its handler, which checks RB_PriceProductOffer. The
            ' Select Case then overrides that for modes 1 and 2. For any mode other than 1 to 3,
            ' the product-offer-price radio stays selected.
            If dtTableOffer.Rows(0).Item("Gift_On_Price") = True Then
                CB_PriceOnGift.Checked = dtTableOffer.Rows(0).Item("Gift_On_Price")
                ' Mode 1 loads the fixed total price, mode 2 loads the discount percentage, and
                ' mode 3 needs no amount. These match GfitPrice's numbering.
                Select Case Val(dtTableOffer.Rows(0).Item("Gift_ModePrice"))
                    Case 1
                        RB_FixedPrice.Checked = True
                        txtbounsFixedPrice.Text = dtTableOffer.Rows(0).Item("Total_Offer_Price")
                    Case 2
                        RB_DiscountGift.Checked = True
                        txtPerDiscount.Text = dtTableOffer.Rows(0).Item("Offer_Discount_Per")
                    Case 3
                        RB_PriceProductOffer.Checked = True
                End Select
            End If
            ' Each row of the gift settings table is one gift barcode. The first row's flags
            ' decide for all rows whether gift products are loaded.
            If dtTableOffer.Rows(0).Item("Gift_On_Qty") = True Then
                CB_ProductOnGift.Checked = dtTableOffer.Rows(0).Item("Gift_On_Qty")
                For m = 0 To dtTableOffer.Rows.Count - 1
                    ' Rows(0) of the lookup is read without a count check, so every stored gift
                    ' barcode must still exist as a product.
                    DtTableGiftOffer = objCondition.selectProductByBarcod(dtTableOffer.Rows(m).Item("P_Barcode_Gift"), CompanyIncludeTax, SalePriceType)
                    ' Maps to the gift table columns: barcode, Arabic name, stored gift quantity,
                    ' P_Price1 as unit price, P_Price2 into the Cost column, and the stored gift
                    ' price as the offer price.
                    dtTableGiftProduct.Rows.Add(dtTableOffer.Rows(m).Item("P_Barcode_Gift"), DtTableGiftOffer.Rows(0).Item("P_ADesc"), dtTableOffer.Rows(m).Item("Qty_Gift"), DtTableGiftOffer.Rows(0).Item("P_Price1"), DtTableGiftOffer.Rows(0).Item("P_Price2"), dtTableOffer.Rows(m).Item("Price_Gift"))
                Next
            End If
        End If

        ' The loaded data is kept when the offer has both conditions and gift settings. Otherwise
        ' everything loaded above is discarded and the form is reset for entering a new condition.
        If dtTableOffer.Rows.Count > 0 And dtTableCondition1.Rows.Count > 0 Then
            ' Existing offer: Save is off and Update/Delete are on. GroupBox1 stays locked until
            ' Update calls EnableControls again.
            btn_StripSave.Enabled = False
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            GroupBox1.Enabled = False
        Else

            txtActiveG_ID.Clear()
            txtActiveG_AName.Clear()


            dtTableCondition.Rows.Clear()
            dtTableGiftProduct.Rows.Clear()
            dtTableInformation.Rows.Clear()

            txtActiveG_ID.Clear()
            txtActiveG_AName.Clear()
            CB_AllowShowAllProducts.Checked = False
            cmbSubCat.SelectedIndex = -1

            txtBarcod.Clear()
            cmbNameProduct.SelectedIndex = -1
            txtQtyOffer.Clear()
            RB_SelectAtLeastOne.Checked = False
            CB_PriceOnGift.Checked = False
            RB_FixedPrice.Checked = False
            RB_PriceProductOffer.Checked = True
            RB_DiscountGift.Checked = False
            txtbounsFixedPrice.Clear()
            txtPerDiscount.Clear()
            CB_ProductOnGift.Checked = False
            txtGiftProductBarcod.Clear()
            cmbProductGift.SelectedIndex = -1
            txtGiftQty.Clear()
            txtPriceGift.Clear()

            dtTableCondition.Rows.Clear()
            dtTableInformation.Rows.Clear()
            dtTableGiftProduct.Rows.Clear()
            ' Suggests the next condition number as the stored maximum plus one; for example, a
            ' maximum of 7 gives 8.
            txtActiveG_ID.Text = objCondition.GetMaxConditionNo() + 1
            ' Defaults a new condition's quantity mode to "at least one", which NumberProduct
            ' reports as 2.
            RB_SelectAtLeastOne.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' Puts the form in editing mode: Save on, the other buttons off. GroupBox1 opens only when an
    ''' offer is already selected, so after New the user must still pick an offer.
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
    ''' Idle mode: New and Exit are usable, while the offer combo and GroupBox1 are closed.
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
    ''' <summary>
    ''' While editing, Exit and New are off, so the user leaves the mode through Save or Refresh
    ''' (btnUpdate enables Refresh).
    ''' </summary>
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True

    End Sub
    ''' <summary>
    ''' Resets every input and empties all three tables. Unchecking the two gift check boxes fires
    ''' their handlers only when they were checked, and those handlers disable and clear the related
    ''' gift inputs.
    ''' </summary>
    Private Sub ClearComponetns()


        txtActiveG_ID.Clear()
        txtActiveG_AName.Clear()
        CB_AllowShowAllProducts.Checked = False
        cmbSubCat.SelectedIndex = -1
        txtBarcod.Clear()
        cmbNameProduct.SelectedIndex = -1
        txtQtyOffer.Clear()
        RB_SelectAtLeastOne.Checked = False

        CB_PriceOnGift.Checked = False
        RB_FixedPrice.Checked = False
        RB_PriceProductOffer.Checked = True
        RB_DiscountGift.Checked = False
        txtbounsFixedPrice.Clear()
        txtPerDiscount.Clear()
        CB_ProductOnGift.Checked = False
        txtGiftProductBarcod.Clear()
        cmbProductGift.SelectedIndex = -1
        txtGiftQty.Clear()
        txtPriceGift.Clear()
        dtTableCondition.Rows.Clear()
        dtTableGiftProduct.Rows.Clear()
        dtTableInformation.Rows.Clear()
        txtSameItemDiscount.Text = ""
    End Sub

    ''' <summary>
    ''' Rows.Add calls elsewhere pass values by position, so this column order must be kept.
    ''' btnInsertCondition adds only the first two values, which leaves Required and OfferOrder null
    ''' until they are edited in the grid.
    ''' </summary>
    Private Sub CreatTableOfCondition(ByRef dtTable As DataTable)
        dtTable = New DataTable
        dtTable.Columns.Add("No", GetType(Integer))
        dtTable.Columns.Add("Condition", GetType(String))

        dtTable.Columns.Add("Required", GetType(Boolean))
        dtTable.Columns.Add("OfferOrder", GetType(Double))

    End Sub
    ''' <summary>
    ''' Positional order used by every gift Rows.Add. Text box values passed for the Double columns
    ''' are converted by the DataTable, so non-numeric text raises an error there.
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
    ''' <summary>
    ''' Positional order used by every item Rows.Add. P_SubCat_No is kept so the sub-category button
    ''' can tell whether a sub-category was already added.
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

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        EnableControls()
        ' Marks the next Save as an insert.
        opr = 1
        txtActiveG_ID.Focus()
        ' Suggests a fresh condition number, stored max plus one, and selects it so typing
        ' replaces it.
        txtActiveG_ID.Text = objCondition.GetMaxConditionNo() + 1
        txtActiveG_ID.SelectAll()


        PnlGroupItem.Enabled = True
        PnlSelectedItem.Enabled = True



    End Sub

    ''' <summary>
    ''' Marks the next Save as an update and enables Refresh, so the user can abandon the edit.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        btn_StripDelete.Enabled = False
        btn_StripNew.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripRefresh.Enabled = True
        btn_StripSave.Enabled = True
        EnableControls()
        opr = 2
    End Sub

    ''' <summary>
    ''' Adds every product of the chosen sub-category with quantity "1", but only when no listed row
    ''' carries that sub-category number yet. Example: with rows from sub-category 3 listed,
    ''' choosing 3 adds nothing; choosing 5 adds all of 5, even barcodes that are already listed.
    ''' </summary>
    Private Sub btnSubCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SubCatInsert.Click


        Dim RepeateProduct As Integer = 0
        If cmbSubCat.SelectedIndex <> -1 Then
            Dim dtTable As New DataTable

            dtTable = objCondition.SelectAllProductInformations_ByID(cmbSubCat.SelectedValue, CompanyIncludeTax, SalePriceType, CompID, LocalBranchNo)

            If gvItemProduct.Rows.Count > 0 Then
                For n As Integer = 0 To gvItemProduct.Rows.Count - 1
                    ' Indexes dtTableInformation with gvItemProduct row numbers, which relies on
                    ' the two having the same rows in the same order.
                    If cmbSubCat.SelectedValue = dtTableInformation.Rows(n).Item("P_SubCat_No") Then
                        RepeateProduct = RepeateProduct + 1
                    End If
                Next
                If RepeateProduct = 0 Then
                    If dtTable.Rows.Count > 0 Then
                        For k As Integer = 0 To dtTable.Rows.Count - 1

                            ' Columns: barcode, Arabic name, P_Price1 as unit price, quantity 1,
                            ' P_Cost, and P_Price2 as the offer price.
                            dtTableInformation.Rows.Add(dtTable.Rows(k).Item("P_Barcode"), dtTable.Rows(k).Item("P_ADesc"), dtTable.Rows(k).Item("P_Price1"), "1", dtTable.Rows(k).Item("P_Cost"), dtTable.Rows(k).Item("P_Price2"), dtTable.Rows(k).Item("P_SubCat_No"))
                        Next
                    End If
                End If
            Else
                If dtTable.Rows.Count > 0 Then
                    For k As Integer = 0 To dtTable.Rows.Count - 1

                        dtTableInformation.Rows.Add(dtTable.Rows(k).Item("P_Barcode"), dtTable.Rows(k).Item("P_ADesc"), dtTable.Rows(k).Item("P_Price1"), "1", dtTable.Rows(k).Item("P_Cost"), dtTable.Rows(k).Item("P_Price2"), dtTable.Rows(k).Item("P_SubCat_No"))
                    Next
                End If
            End If
        End If
    End Sub


    Private Sub txtBarcod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBarcod.TextChanged
        ' Typing a barcode selects the product with that P_Barcode value in the combo.
        cmbNameProduct.SelectedValue = txtBarcod.Text
    End Sub

    Private Sub cmbNameProduct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameProduct.SelectedIndexChanged

    End Sub

    Private Sub cmbNameProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameProduct.SelectionChangeCommitted
        ' Fires only on a user choice, so writing txtBarcod here triggers TextChanged without
        ' raising this event again. A null value or the value "0" clears the barcode box.
        If cmbNameProduct.SelectedValue IsNot Nothing AndAlso cmbNameProduct.SelectedValue.ToString <> "0" Then
            txtBarcod.Text = cmbNameProduct.SelectedValue
        Else
            txtBarcod.Text = ""
        End If
    End Sub

    Private Sub txtQtyOffer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyOffer.KeyPress
        ' Restricts keys to a numeric Double entry through the shared numeric_ helper.
        numeric_(txtQtyOffer, e, ValidType.Dob)
    End Sub

    Private Sub txtQtyOffer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQtyOffer.TextChanged

    End Sub

    ''' <summary>
    ''' Adds one product by barcode with the typed quantity. A barcode already in the list is
    ''' skipped, and no message is shown.
    ''' </summary>
    Private Sub btnInsertProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_InsertProduct.Click
        If txtQtyOffer.Text.Trim = "" Then

            Dim obj As New frm_Msg(ChangeMessages("Pleaseenterquantityoffer"), False, 0)
            obj.ShowDialog()


            txtQtyOffer.Focus()
            Exit Sub
        End If

        Dim RepeateProduct As Integer = 0
        If cmbNameProduct.SelectedIndex <> -1 Then
            Dim dtTable As New DataTable

            ' The lookup uses the combo's value, not the text typed in txtBarcod; the two stay in
            ' step through the sync handlers.
            dtTable = objCondition.selectProductByBarcod(cmbNameProduct.SelectedValue, CompanyIncludeTax, SalePriceType)


            If gvItemProduct.Rows.Count > 0 Then
                For n As Integer = 0 To gvItemProduct.Rows.Count - 1
                    If cmbNameProduct.SelectedValue = dtTableInformation.Rows(n).Item("Barcod") Then
                        RepeateProduct = RepeateProduct + 1
                    End If
                Next
                If RepeateProduct = 0 Then
                    If dtTable.Rows.Count > 0 Then
                        For k As Integer = 0 To dtTable.Rows.Count - 1

                            ' The quantity comes from the text box; the other values come from the
                            ' product record, as in the sub-category add.
                            dtTableInformation.Rows.Add(dtTable.Rows(k).Item("P_Barcode"), dtTable.Rows(k).Item("P_ADesc"), dtTable.Rows(k).Item("P_Price1"), txtQtyOffer.Text, dtTable.Rows(k).Item("P_Cost"), dtTable.Rows(k).Item("P_Price2"), dtTable.Rows(k).Item("P_SubCat_No"))
                        Next
                    End If
                End If
            Else
                If dtTable.Rows.Count > 0 Then
                    For k As Integer = 0 To dtTable.Rows.Count - 1

                        dtTableInformation.Rows.Add(dtTable.Rows(k).Item("P_Barcode"), dtTable.Rows(k).Item("P_ADesc"), dtTable.Rows(k).Item("P_Price1"), txtQtyOffer.Text, dtTable.Rows(k).Item("P_Cost"), dtTable.Rows(k).Item("P_Price2"), dtTable.Rows(k).Item("P_SubCat_No"))
                    Next
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the products of the condition now being edited straight to the store, then lists the
    ''' condition in the grid. The condition row itself is written only later, on Save.
    ''' </summary>
    Private Sub btnInsertCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_InsertCondition.Click

        ' A condition description is required. Without it nothing is stored and nothing is
        ' cleared.
        If txtActiveG_AName.Text.Trim = "" Then

            Dim obj As New frm_Msg(ChangeMessages("PleaseenterCondition"), False, 0)
            obj.ShowDialog()

            txtActiveG_AName.Focus()
            Exit Sub
        End If
        Dim Row As Integer = 0
        ' With an empty product list, nothing is stored and no condition row is added, but the
        ' inputs below are still reset.
        If dtTableInformation.Rows.Count > 0 Then
            ' Removes all stored items for this condition number first, so pressing Insert again
            ' replaces the items instead of duplicating them.
            objCondition.Offer_Delete_Condition_Items(CInt(txtActiveG_ID.Text))
            If gvCondition.Rows.Count > 0 Then
                For n As Integer = 0 To gvCondition.Rows.Count - 1
                    ' Val turns an empty or non-numeric number box into 0, which then matches only
                    ' a condition numbered 0.
                    If Val(txtActiveG_ID.Text) = dtTableCondition.Rows(n).Item("No") Then
                        Row = Row + 1
                    End If
                Next
                If Row = 0 Then

                    ' Only the number and description are filled; Required and OfferOrder are set
                    ' by the user in the grid before Save.
                    dtTableCondition.Rows.Add(Val(txtActiveG_ID.Text), txtActiveG_AName.Text)
                    For n As Integer = 0 To dtTableInformation.Rows.Count - 1

                        ' Quantity and offer price are read from the grid's edited values, so a
                        ' cell still being edited is included. The quantity mode and the show-all
                        ' flag apply to every item of the condition.
                        objCondition.OfferInsertConditionItems(cmbNameOffer.SelectedValue, Val(txtActiveG_ID.Text), dtTableInformation.Rows(n).Item("Barcod"), gvItemProduct.Rows(n).Cells.Item("Col_Qty").EditedFormattedValue, gvItemProduct.Rows(n).Cells.Item("Col_ProductPriceOffer").EditedFormattedValue, Val(NumberProduct()), CB_AllowShowAllProducts.Checked)
                    Next
                Else
                    ' When the number is already listed, the rows with that number are removed
                    ' before re-adding.
                    For n As Integer = dtTableCondition.Rows.Count - 1 To 0 Step -1
                        If Val(txtActiveG_ID.Text) = dtTableCondition.Rows(n).Item("No") Then
                            dtTableCondition.Rows.RemoveAt(n)
                        End If
                    Next

                    dtTableCondition.Rows.Add(Val(txtActiveG_ID.Text), txtActiveG_AName.Text)
                    For n As Integer = 0 To dtTableInformation.Rows.Count - 1

                        objCondition.OfferInsertConditionItems(cmbNameOffer.SelectedValue, Val(txtActiveG_ID.Text), dtTableInformation.Rows(n).Item("Barcod"), gvItemProduct.Rows(n).Cells.Item("Col_Qty").EditedFormattedValue, gvItemProduct.Rows(n).Cells.Item("Col_ProductPriceOffer").EditedFormattedValue, Val(NumberProduct()), CB_AllowShowAllProducts.Checked)
                    Next

                End If


            Else

                dtTableCondition.Rows.Add(Val(txtActiveG_ID.Text), txtActiveG_AName.Text)
                For n As Integer = 0 To dtTableInformation.Rows.Count - 1

                    objCondition.OfferInsertConditionItems(cmbNameOffer.SelectedValue, Val(txtActiveG_ID.Text), dtTableInformation.Rows(n).Item("Barcod"), gvItemProduct.Rows(n).Cells.Item("Col_Qty").EditedFormattedValue, gvItemProduct.Rows(n).Cells.Item("Col_ProductPriceOffer").EditedFormattedValue, Val(NumberProduct()), CB_AllowShowAllProducts.Checked)
                Next
            End If




        End If

        txtActiveG_ID.Text = objCondition.GetMaxConditionNo() + 1
        txtActiveG_ID.Clear()
        txtActiveG_AName.Clear()
        CB_AllowShowAllProducts.Checked = False
        cmbSubCat.SelectedIndex = -1

        RB_SelectAtLeastOne.Checked = False

        dtTableInformation.Rows.Clear()
        ' After the reset, the number box is filled with a fresh suggestion from the store.
        txtActiveG_ID.Text = objCondition.GetMaxConditionNo() + 1
        cmbSubCat.SelectedIndex = -1
        txtBarcod.Clear()
        cmbNameProduct.SelectedIndex = -1
        txtQtyOffer.Clear()

    End Sub
    ''' <summary>
    ''' Quantity mode code: 1 for all products, 2 for at least one. If neither is checked, the
    ''' function returns the default 0, and callers pass that through Val.
    ''' </summary>
    Private Function NumberProduct() As Integer
        If RB_SelectAllProduct.Checked = True Then
            Return 1
        ElseIf RB_SelectAtLeastOne.Checked = True Then
            Return 2
        End If
    End Function
    Private Sub gvCondition_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvCondition.CellContentClick

    End Sub
    ''' <summary>
    ''' Loads the clicked condition's stored products into the item grid for editing. The clicked
    ''' row index is used on dtTableCondition, which assumes the grid shows the table unsorted.
    ''' </summary>
    Private Sub gvCondition_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvCondition.MouseClick

        If gvCondition.Rows.Count > 0 Then
            Dim rowIndex As Integer = gvCondition.CurrentCell.RowIndex
            Dim dtTableConditionItem As DataTable
            Dim dtTableConditionItemInfo As DataTable
            If dtTableCondition.Rows.Count > 0 Then
                ' Nothing changes when the condition has no stored items, so the text boxes keep
                ' their previous values.
                dtTableConditionItem = objCondition.selectOfferConditions_ByCondition_No(dtTableCondition.Rows(rowIndex).Item("No"), CompanyIncludeTax, SalePriceType)
                If dtTableConditionItem.Rows.Count > 0 Then
                    txtActiveG_ID.Text = dtTableCondition.Rows(rowIndex).Item("No")
                    txtActiveG_AName.Text = dtTableCondition.Rows(rowIndex).Item("Condition")
                    dtTableInformation.Rows.Clear()

                    For m As Integer = 0 To dtTableConditionItem.Rows.Count - 1
                        ' Name, unit price, cost and sub-category come from the current product
                        ' record; quantity and offer price come from the stored condition item.
                        ' Rows(0) expects each stored barcode to still exist.
                        dtTableConditionItemInfo = objCondition.selectProductByBarcod(dtTableConditionItem.Rows(m).Item("P_Barcode"), CompanyIncludeTax, SalePriceType)
                        dtTableInformation.Rows.Add(dtTableConditionItem.Rows(m).Item("P_Barcode"), dtTableConditionItemInfo.Rows(0).Item("P_ADesc"), dtTableConditionItemInfo.Rows(0).Item("P_Price1"), dtTableConditionItem.Rows(m).Item("Qty"), dtTableConditionItemInfo.Rows(0).Item("P_Cost"), dtTableConditionItem.Rows(m).Item("Price"), dtTableConditionItemInfo.Rows(0).Item("P_SubCat_No"))

                    Next
                    ' The quantity mode is taken from the first item only, so all items of a
                    ' condition are expected to share it. A value other than 1 or 2 leaves the
                    ' radios as they were.
                    Select Case Val(dtTableConditionItem.Rows(0).Item("Offer_Qty_Mode"))
                        Case 1
                            RB_SelectAllProduct.Checked = True
                        Case 2
                            RB_SelectAtLeastOne.Checked = True
                    End Select


                End If
            End If
        End If
    End Sub

    Private Sub CKPriceOnGift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_PriceOnGift.CheckedChanged
        ' Both branches select the product-offer-price mode. Through the radio handlers, this
        ' leaves the fixed-price and discount boxes disabled until another mode is picked.
        If CB_PriceOnGift.Checked = True Then
            Panel2.Enabled = True
            RB_PriceProductOffer.Checked = True
        ElseIf CB_PriceOnGift.Checked = False Then
            ' Turning price gifting off also discards any typed amounts, so Save then sends 0 for
            ' both.
            txtbounsFixedPrice.Clear()
            txtPerDiscount.Clear()
            Panel2.Enabled = False
            RB_PriceProductOffer.Checked = True
        End If


    End Sub

    Private Sub RadiobounsFixedPrice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_FixedPrice.CheckedChanged
        ' Only the box for the chosen price mode is editable. Unchecking disables it but keeps its
        ' text.
        If RB_FixedPrice.Checked = True Then
            txtbounsFixedPrice.Enabled = True
            txtbounsFixedPrice.Focus()
        ElseIf RB_FixedPrice.Checked = False Then
            txtbounsFixedPrice.Enabled = False
        End If


    End Sub

    Private Sub RadioDiscountGift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_DiscountGift.CheckedChanged
        ' Same rule for the discount percentage box.
        If RB_DiscountGift.Checked = True Then
            txtPerDiscount.Enabled = True
            txtPerDiscount.Focus()
        ElseIf RB_DiscountGift.Checked = False Then
            txtPerDiscount.Enabled = False
        End If
    End Sub
    Private Sub CKProductOnGift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_ProductOnGift.CheckedChanged
        ' Gift product entry is usable only while gifting by quantity is on.
        If CB_ProductOnGift.Checked = True Then
            txtGiftProductBarcod.Enabled = True
            cmbProductGift.Enabled = True
            txtGiftQty.Enabled = True
            txtPriceGift.Enabled = True
            btn_InsertProductGift.Enabled = True
            RB_SeclecedChoosItem.Enabled = True
            RB_SameItem.Enabled = True
            RB_CustomerChoose.Enabled = True
            gvProductsGift.Enabled = True
            txtSameItemDiscount.Enabled = True
        ElseIf CB_ProductOnGift.Checked = False Then
            ' Turning it off discards the gift inputs and all gift rows, and returns to the
            ' selected-item choice before disabling the choices.
            txtGiftProductBarcod.Clear()
            cmbProductGift.SelectedIndex = -1
            txtGiftQty.Clear()
            txtPriceGift.Clear()
            dtTableGiftProduct.Rows.Clear()
            RB_SeclecedChoosItem.Checked = True
            txtGiftProductBarcod.Enabled = False
            cmbProductGift.Enabled = False
            txtGiftQty.Enabled = False
            txtPriceGift.Enabled = False
            btn_InsertProductGift.Enabled = False
            RB_SeclecedChoosItem.Enabled = False
            RB_SameItem.Enabled = False
            RB_CustomerChoose.Enabled = False
            gvProductsGift.Enabled = False
            txtSameItemDiscount.Enabled = False
        End If

    End Sub
    Private Sub rdoSeclecedItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SeclecedChoosItem.CheckedChanged
        If RB_SeclecedChoosItem.Checked = True Then
            txtGiftProductBarcod.Focus()
        End If
    End Sub
    Private Sub rdoSameItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_SameItem.CheckedChanged
        ' Same-item mode swaps per-product gift entry for a single discount box, and blanks the
        ' gift inputs so they are not read by mistake.
        If RB_SameItem.Checked = True Then
            txtSameItemDiscount.Visible = True
            Label2.Visible = True
            lbl_Discount.Visible = True
            lbl_ItemCode1.Visible = False
            txtGiftProductBarcod.Visible = False
            lbl_ItemName1.Visible = False
            cmbProductGift.Visible = False
            lbl_Qty.Visible = False
            txtGiftQty.Visible = False
            lbl_SellPriceInOffer.Visible = False
            txtPriceGift.Visible = False
            btn_InsertProductGift.Visible = False
            txtGiftProductBarcod.Text = ""
            cmbProductGift.Text = ""
            txtGiftQty.Text = ""
            txtPriceGift.Text = ""

            txtSameItemDiscount.Focus()


        Else
            ' Leaving same-item mode clears the discount, so Save sends 0 for it.
            txtSameItemDiscount.Text = ""
            txtSameItemDiscount.Visible = False
            Label2.Visible = False
            lbl_Discount.Visible = False
            lbl_ItemCode1.Visible = True
            txtGiftProductBarcod.Visible = True
            lbl_ItemName1.Visible = True
            cmbProductGift.Visible = True
            lbl_Qty.Visible = True
            txtGiftQty.Visible = True
            lbl_SellPriceInOffer.Visible = True
            txtPriceGift.Visible = True
            btn_InsertProductGift.Visible = True
            gvProductsGift.Visible = True
        End If
    End Sub
    Private Sub rdoCustomerChoose_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_CustomerChoose.CheckedChanged
        If RB_CustomerChoose.Checked = True Then
            txtGiftProductBarcod.Focus()


        End If
    End Sub
    Private Sub txtGiftProductBarcod_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGiftProductBarcod.TextChanged
        ' Same barcode-to-combo sync as txtBarcod, for the gift product.
        cmbProductGift.SelectedValue = txtGiftProductBarcod.Text
    End Sub

    Private Sub cmbProductGift_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProductGift.SelectedIndexChanged
    End Sub

    Private Sub txtSameItemDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSameItemDiscount.KeyPress
        numeric_(txtSameItemDiscount, e, ValidType.Dob)
    End Sub
    Private Sub txtSameItemDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSameItemDiscount.TextChanged

    End Sub

    Private Sub txtOfferPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyOffer.KeyPress

        numeric_(txtQtyOffer, e, ValidType.Dob)
    End Sub

    Private Sub txtGiftQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGiftQty.KeyPress
        numeric_(txtGiftQty, e, ValidType.Dob)
    End Sub
    Private Sub txtPriceGift_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPriceGift.KeyPress
        numeric_(txtPriceGift, e, ValidType.Dob)
    End Sub
    Private Sub txtbounsFixedPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbounsFixedPrice.KeyPress
        numeric_(txtbounsFixedPrice, e, ValidType.Dob)
    End Sub
    Private Sub txtPerDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPerDiscount.KeyPress
        numeric_(txtPerDiscount, e, ValidType.Dob)
    End Sub
    Private Sub txtPerDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerDiscount.TextChanged

    End Sub
    Private Sub txtbounsFixedPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbounsFixedPrice.TextChanged

    End Sub
    ''' <summary>
    ''' Adds one gift product with the typed quantity and gift price. Both boxes are required, and a
    ''' barcode already in the gift list is skipped.
    ''' </summary>
    Private Sub btnInsertProductGift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_InsertProductGift.Click
        If txtGiftQty.Text.Trim = "" Then

            Dim obj As New frm_Msg(ChangeMessages("Pleaseenterquantityoffer"), False, 0)
            obj.ShowDialog()

            txtGiftQty.Focus()
            Exit Sub
        End If
        If txtPriceGift.Text.Trim = "" Then

            Dim obj As New frm_Msg(ChangeMessages("Please enter price offer"), False, 0)
            obj.ShowDialog()

            txtPriceGift.Focus()
            Exit Sub
        End If

        Dim RepeateProduct As Integer = 0
        If cmbProductGift.SelectedIndex <> -1 Then
            Dim dtTable As New DataTable

            dtTable = objCondition.selectProductByBarcod(cmbProductGift.SelectedValue, CompanyIncludeTax, SalePriceType)


            If gvProductsGift.Rows.Count > 0 Then
                For n As Integer = 0 To gvProductsGift.Rows.Count - 1
                    ' Like the other duplicate checks, this indexes the table with grid row
                    ' numbers.
                    If cmbProductGift.SelectedValue = dtTableGiftProduct.Rows(n).Item("Barcod") Then
                        RepeateProduct = RepeateProduct + 1
                    End If
                Next
                If RepeateProduct = 0 Then
                    If dtTable.Rows.Count > 0 Then
                        For k As Integer = 0 To dtTable.Rows.Count - 1

                            ' Columns: barcode, name, typed quantity, P_Price1 as unit price,
                            ' P_Price2 into Cost, and the typed gift price as the offer price.
                            dtTableGiftProduct.Rows.Add(dtTable.Rows(k).Item("P_Barcode"), dtTable.Rows(k).Item("P_ADesc"), txtGiftQty.Text, dtTable.Rows(k).Item("P_Price1"), dtTable.Rows(k).Item("P_Price2"), txtPriceGift.Text)
                        Next
                    End If
                End If
            Else
                If dtTable.Rows.Count > 0 Then
                    For k As Integer = 0 To dtTable.Rows.Count - 1

                        dtTableGiftProduct.Rows.Add(dtTable.Rows(k).Item("P_Barcode"), dtTable.Rows(k).Item("P_ADesc"), txtGiftQty.Text, dtTable.Rows(k).Item("P_Price1"), dtTable.Rows(k).Item("P_Price2"), txtPriceGift.Text)
                    Next
                End If
            End If
        End If

        ' The inputs are cleared even when no row was added, for example after a duplicate.
        txtGiftProductBarcod.Text = ""
        cmbProductGift.Text = ""
        txtGiftQty.Text = ""
        txtPriceGift.Text = ""
        txtGiftProductBarcod.Focus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' Nothing is saved without a chosen offer; the mode set by New or Update picks insert or
        ' update.
        If checkData() Then
            If opr = 1 Then
                AddNewRecord()
            ElseIf opr = 2 Then
                UpdateOffer()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Writes each listed condition and the gift settings for the selected offer. Each result
    ''' variable keeps the return of the last call in its loop, and the messages treat 0 as success,
    ''' -1 as a name already in use and 1 as failure.
    ''' </summary>
    Private Sub AddNewRecord()
        Dim resultConditions As Integer
        Dim resultItemGift As Integer


        For i As Integer = 0 To dtTableCondition.Rows.Count - 1
            ' Required and order are read from the grid's edited values; Val turns an empty order
            ' into 0.
            resultConditions = objCondition.OfferInsertConditions(cmbNameOffer.SelectedValue, dtTableCondition.Rows(i).Item("No"), dtTableCondition.Rows(i).Item("Condition"), gvCondition.Rows(i).Cells.Item("Col_Required").EditedFormattedValue, Val(gvCondition.Rows(i).Cells.Item("Col_OfferOrder").EditedFormattedValue))
        Next


        ' With gift products, one gift row is written per product. Each row repeats the shared
        ' price mode, amounts, flags, gift choice mode and same-item discount.
        If CB_ProductOnGift.Checked Then
            For j As Integer = 0 To dtTableGiftProduct.Rows.Count - 1

                resultItemGift = objCondition.OfferInsertGiftQty(cmbNameOffer.SelectedValue, dtTableGiftProduct.Rows(j).Item("Barcod"), dtTableGiftProduct.Rows(j).Item("Quantity"), dtTableGiftProduct.Rows(j).Item("PriceOffer"), Val(GfitPrice()), Val(txtbounsFixedPrice.Text), Val(txtPerDiscount.Text), CB_PriceOnGift.Checked, CB_ProductOnGift.Checked, RB_SeclecedChoosItem.Checked, RB_SameItem.Checked, RB_CustomerChoose.Checked, Val(txtSameItemDiscount.Text))
            Next
        Else
            If CB_PriceOnGift.Checked Then

                ' Without gift products, a single row is written from the entry boxes. Val is
                ' applied to the barcode text as well, and empty boxes give 0.
                resultItemGift = objCondition.OfferInsertGiftQty(cmbNameOffer.SelectedValue, Val(txtGiftProductBarcod.Text.Trim), Val(txtGiftQty.Text.Trim), Val(txtPriceGift.Text.Trim), Val(GfitPrice()), Val(txtbounsFixedPrice.Text), Val(txtPerDiscount.Text), CB_PriceOnGift.Checked, CB_ProductOnGift.Checked, RB_SeclecedChoosItem.Checked, RB_SameItem.Checked, RB_CustomerChoose.Checked, Val(txtSameItemDiscount.Text))

            End If


        End If
        ' If no condition or gift row was written, both results stay 0 and the success message is
        ' shown.
        If resultConditions = 0 And resultItemGift = 0 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim obj As New frm_Msg("تمت عمليه الحفظ بنجاح", False, 0)
                obj.ShowDialog()
            Else
                Dim obj As New frm_Msg("Saved ........Successfully", False, 0)
                obj.ShowDialog()
            End If


        ElseIf resultConditions = -1 Or resultItemGift = -1 Then
            Dim obj As New frm_Msg(ChangeMessages("WorningThisnameAlreadyUsed"), False, 0)
            obj.ShowDialog()

            Exit Sub


        ElseIf resultConditions = -1 Or resultItemGift = -1 Then
            Dim obj As New frm_Msg(ChangeMessages("WorningThisnameAlreadyUsed"), False, 0)
            obj.ShowDialog()

            Exit Sub
        ElseIf resultConditions = 1 Or resultItemGift = 1 Then
            Dim obj As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            obj.ShowDialog()

            Exit Sub
        End If

        ' The form is reset only on success; on any error it stays as it is so the user can
        ' correct it.
        DisableControls()
        ClearComponetns()


        txtActiveG_ID.Clear()
        cmbNameOffer.SelectedValue = -1
    End Sub

    Private Sub UpdateOffer()

        ' Defaults to No. The DialogResult value is cast to MsgBoxResult, and the Yes values of
        ' the two enums are equal.
        Dim Result As MsgBoxResult = CType(MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2), MsgBoxResult)

        If Result = MsgBoxResult.Yes Then


            ' Only the items of the condition whose number is in txtActiveG_ID are updated; the
            ' other conditions' items are written when Insert Condition is pressed.
            For n As Integer = 0 To dtTableInformation.Rows.Count - 1
                objCondition.OfferUpdateConditionsItems(cmbNameOffer.SelectedValue, Val(txtActiveG_ID.Text), dtTableInformation.Rows(n).Item("Barcod"), gvItemProduct.Rows(n).Cells.Item("Col_Qty").EditedFormattedValue, gvItemProduct.Rows(n).Cells.Item("Col_ProductPriceOffer").EditedFormattedValue, Val(NumberProduct()), CB_AllowShowAllProducts.Checked)
            Next


            For i As Integer = 0 To dtTableCondition.Rows.Count - 1

                ' Unlike the insert, the order value is passed as the raw edited value without
                ' Val.
                objCondition.OfferUpdateConditions(cmbNameOffer.SelectedValue, dtTableCondition.Rows(i).Item("No"), dtTableCondition.Rows(i).Item("Condition"), gvCondition.Rows(i).Cells.Item("Col_Required").EditedFormattedValue, gvCondition.Rows(i).Cells.Item("Col_OfferOrder").EditedFormattedValue)

            Next


            If CB_ProductOnGift.Checked Then
                For j As Integer = 0 To dtTableGiftProduct.Rows.Count - 1
                    ' The update call carries no gift choice mode or same-item discount, unlike
                    ' OfferInsertGiftQty.
                    objCondition.OfferUpdateGiftQty(cmbNameOffer.SelectedValue, dtTableGiftProduct.Rows(j).Item("Barcod"), dtTableGiftProduct.Rows(j).Item("Quantity"), dtTableGiftProduct.Rows(j).Item("PriceOffer"), Val(GfitPrice()), Val(txtbounsFixedPrice.Text), Val(txtPerDiscount.Text), CB_PriceOnGift.Checked, CB_ProductOnGift.Checked)
                Next
            Else
                If CB_PriceOnGift.Checked Then
                    objCondition.OfferUpdateGiftQty(cmbNameOffer.SelectedValue, Val(txtGiftProductBarcod.Text.Trim), Val(txtGiftQty.Text.Trim), Val(txtPriceGift.Text.Trim), Val(GfitPrice()), Val(txtbounsFixedPrice.Text), Val(txtPerDiscount.Text), CB_PriceOnGift.Checked, CB_ProductOnGift.Checked)
                End If

            End If
            ' Success is shown without checking any return value from the update calls.
            Dim obj As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            obj.ShowDialog()


            cmbNameOffer.SelectedValue = -1
            ClearComponetns()
            DisableControls()

            txtActiveG_ID.Clear()


        End If


    End Sub
    ''' <summary>
    ''' Price mode code: 1 fixed price, 2 discount, 3 product offer price, 4 when none is checked.
    ''' Load reads back only modes 1 to 3.
    ''' </summary>
    Private Function GfitPrice() As Integer
        If RB_FixedPrice.Checked = True Then

            Return 1
        ElseIf RB_DiscountGift.Checked = True Then
            Return 2
        ElseIf RB_PriceProductOffer.Checked = True Then
            Return 3
        Else
            Return 4
        End If
    End Function

    ''' <summary>
    ''' Deletes the offer's condition items, then its conditions, then its gift rows, all keyed by
    ''' the selected offer.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        Dim Result As MsgBoxResult = CType(MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2), MsgBoxResult)
        If Result = MsgBoxResult.Yes Then


            objCondition.Offer_Delete_Condition_ItemsByOfferNo(cmbNameOffer.SelectedValue)

            objCondition.Offer_Delete_ConditionByOfferNo(cmbNameOffer.SelectedValue)
            objCondition.OfferDeleteGiftQty(cmbNameOffer.SelectedValue)
            Dim obj As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
            obj.ShowDialog()


            ClearComponetns()
            cmbNameOffer.SelectedValue = -1
            btn_StripDelete.Enabled = False
            btn_StripUpdate.Enabled = False
            btn_StripSave.Enabled = True
        End If
        ' Runs whether or not the delete was confirmed, so it replaces the button states set just
        ' above and leaves Save disabled.
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Abandons the current edit without saving. Condition items already written by Insert
    ''' Condition stay in the store.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        cmbNameOffer.SelectedValue = -1
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The discount applies only up to 100 and has no lower bound. An empty box gives Val 0, which
    ''' keeps the stored price. The gift table is rebuilt from the current condition's stored items,
    ''' with each price reduced. Example: price 50 at 20 gives 50 - 50 * 20 / 100 = 40. Values over
    ''' 100 leave the table untouched. e.Cancel is never set, so focus can always leave the box.
    ''' Without a current cell in gvCondition, nothing changes.
    ''' </summary>
    Private Sub txtSameItemDiscount_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSameItemDiscount.Validating
        If Val(txtSameItemDiscount.Text) <= 100 AndAlso gvCondition.CurrentCell IsNot Nothing Then

            ' The condition number comes from the Col_No cell of the current gvCondition row, not
            ' from dtTableCondition.
            Dim dtTable1 As DataTable = objCondition.selectOfferConditions_ByCondition_No(gvCondition.Rows(gvCondition.CurrentCell.RowIndex).Cells("Col_No").Value, CompanyIncludeTax, SalePriceType)
            If dtTable1.Rows.Count > 0 Then
                dtTableGiftProduct.Rows.Clear()
                For k As Integer = 0 To dtTable1.Rows.Count - 1

                    ' The Cost column receives P_Cost here, whereas the offer loader puts P_Price2
                    ' in it.
                    dtTableGiftProduct.Rows.Add(dtTable1.Rows(k).Item("P_Barcode"), dtTable1.Rows(k).Item("P_ADesc"), dtTable1.Rows(k).Item("Qty"), Val(dtTable1.Rows(k).Item("P_Price1")), Val(dtTable1.Rows(k).Item("P_Cost")), Val(dtTable1.Rows(k).Item("Price")) - Val(dtTable1.Rows(k).Item("Price")) * Val(txtSameItemDiscount.Text) / 100)
                Next
            End If
        End If
    End Sub

    Private Sub cmbProductGift_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProductGift.SelectionChangeCommitted
        ' Same sync as the product combo: a null value or "0" clears the gift barcode box.
        If cmbProductGift.SelectedValue IsNot Nothing AndAlso cmbProductGift.SelectedValue.ToString <> "0" Then
            txtGiftProductBarcod.Text = cmbProductGift.SelectedValue
        Else
            txtGiftProductBarcod.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Any change replaces the item list. Checking loads every product with quantity 1, and
    ''' unchecking leaves it empty, so hand-picked items are lost either way.
    ''' </summary>
    Private Sub CKAllowShowAllProducts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_AllowShowAllProducts.CheckedChanged
        dtTableInformation.Rows.Clear()
        Dim dtTable As DataTable
        dtTable = objCondition.selectProduct(CompanyIncludeTax, SalePriceType)
        If CB_AllowShowAllProducts.Checked = True Then
            If dtTable.Rows.Count > 0 Then

                For k As Integer = 0 To dtTable.Rows.Count - 1

                    ' Same column mapping as the sub-category add, with the whole product list as
                    ' the source.
                    dtTableInformation.Rows.Add(dtTable.Rows(k).Item("P_Barcode"), dtTable.Rows(k).Item("P_ADesc"), dtTable.Rows(k).Item("P_Price1"), "1", dtTable.Rows(k).Item("P_Cost"), dtTable.Rows(k).Item("P_Price2"), dtTable.Rows(k).Item("P_SubCat_No"))
                Next
            End If

        ElseIf CB_AllowShowAllProducts.Checked = False Then
            dtTableInformation.Rows.Clear()
        End If
    End Sub


End Class
