' Saves edits to the product shown on the form and handles the toolbar's delete and new-record
' buttons. UpdateRecord validates the input and can ask for confirmation. It converts the entered
' prices and costs according to the company tax settings, then writes the product through
' Product.ModifyProduct. It also passes the quantity and cost on to linked sub-products,
' alternates, per-store quantities, an optional expense and barcode labels. The cost text boxes
' are overwritten with converted values part-way through, so later steps that read txtCost get the
' converted figure. btnNew_Click puts the form into add mode (Opr = 1), and btnDelete_Click
' removes the record by txtP_No.
Imports System.IO
Imports POSBuissnes

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' IsSavebtn picks the cleanup at the end: True disables and clears the form, False saves
    ''' last-used values and returns focus to the barcode.
    ''' </summary>
    Private Sub UpdateRecord(Optional IsSavebtn As Boolean = False)
        ' Validation returning True stops the update before any prompt or database write.
        If Validation() = True Then Exit Sub

        Dim MsgChk As MsgBoxResult
        ' When withoutMsg is True the confirmation is skipped and treated as Yes, and success is
        ' shown with labels instead of a dialog.
        If withoutMsg = False Then
            MsgChk = MessageBox.Show(ChangeMessages("UpdateChangedInformation"), ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            MsgChk = MsgBoxResult.Yes
        End If


        If MsgChk = MsgBoxResult.Yes Then
            ' Captured before the cost boxes are converted below, so the expense amount uses the
            ' cost as entered.
            Dim myCost As Decimal = Val(txtCost.Text)
            ' The selected tax percentage becomes a multiplier: 15 gives 1.15, so an entered price
            ' of 115 becomes 100 without tax.
            Dim tax = (Val(cmbTax.GetItemText(cmbTax.SelectedItem)) / 100) + 1
            Dim Price2 As Double
            Dim Price3 As Double
            ' Prices are divided by the tax multiplier when the company does not include tax, or
            ' when it does and SalePriceType is 1. Otherwise the entered values are kept. When
            ' ReplaceP1P2 is True, the third price is never divided.
            If CompanyIncludeTax = False Then
                PriceWithoutTaxes = Val(txtp_Price1.Text) / Val(tax)
                Price2 = Val(txtp_Price2.Text) / Val(tax)
                If ReplaceP1P2 = True Then
                    Price3 = Val(txtp_Price3.Text)
                Else
                    Price3 = Val(txtp_Price3.Text) / Val(tax)

                End If
            Else
                If SalePriceType = 1 Then
                    PriceWithoutTaxes = Val(txtp_Price1.Text) / Val(tax)
                    Price2 = Val(txtp_Price2.Text) / Val(tax)
                    If ReplaceP1P2 = True Then
                        Price3 = Val(txtp_Price3.Text)
                    Else
                        Price3 = Val(txtp_Price3.Text) / Val(tax)
                    End If
                Else
                    PriceWithoutTaxes = Val(txtp_Price1.Text)
                    Price2 = Val(txtp_Price2.Text)
                    If ReplaceP1P2 = True Then
                        Price3 = Val(txtp_Price3.Text)
                    Else
                        Price3 = Val(txtp_Price3.Text)
                    End If

                End If
            End If

            ' Cost fields are written back divided by the multiplier unless the company includes
            ' tax and SalePriceType is 0, in which case the cost is left as entered.
            If CompanyIncludeTax = False Then
                txtCost.Text = Val(txtCost.Text) / Val(tax)
                txtFirstCost.Text = Val(txtFirstCost.Text) / Val(tax)
                txtLastCost.Text = Val(txtLastCost.Text) / Val(tax)
                txtLowestCost.Text = Val(txtLowestCost.Text) / Val(tax)
                txtHeightCost.Text = Val(txtHeightCost.Text) / Val(tax)
            Else
                If SalePriceType = 0 Then
                    txtCost.Text = txtCost.Text
                Else
                    txtCost.Text = Val(txtCost.Text) / Val(tax)
                    txtFirstCost.Text = Val(txtFirstCost.Text) / Val(tax)
                    txtLastCost.Text = Val(txtLastCost.Text) / Val(tax)
                    txtLowestCost.Text = Val(txtLowestCost.Text) / Val(tax)
                    txtHeightCost.Text = Val(txtHeightCost.Text) / Val(tax)
                End If
            End If

            Dim BQin As Double = Val(txtP_CurrentQty.Text)
            Dim Bcost As Double = Val(txtCost.Text)
            Dim dthkj As DataTable
            Dim SubProducttoAdd As DataTable
            Dim Checker = 0
            ' First looks for sub-products under this barcode; if none, Checker becomes 1 and the
            ' product is looked up as a sub-product of a parent instead.
            dthkj = RelatedMaterialOfProduct.GetSubProduct(txtP_Barcode.Text)
            If dthkj.Rows.Count <= 0 Then
                Checker = 1
                dthkj = RelatedMaterialOfProduct.GetSubProductBarcod_Altrat(txtP_Barcode.Text)
            End If
            If dthkj.Rows.Count > 0 Then
                If Checker = 0 Then

                    ' Parent case: each sub-product gets quantity times its Quntity and cost
                    ' divided by it. With Quntity 12, quantity 5 and cost 24, the sub-item is set
                    ' to 60 and 2.
                    For k As Integer = 0 To dthkj.Rows.Count - 1
                        SubProducttoAdd = Product.SelectProductInformationsAndTaxValue_ByID(dthkj.Rows(k).Item("Barcod_Altrat"), CompID, cmbBranches.SelectedValue)
                        BQin = CDbl(dthkj.Rows(k).Item("Quntity") * txtP_CurrentQty.Text)
                        Bcost = (Val(txtCost.Text) / dthkj.Rows(k).Item("Quntity"))

                        Product.UpdateProductBYbarcodAltrativ(dthkj.Rows(k).Item("Barcod_Altrat"), BQin, Bcost, CompID, cmbBranches.SelectedValue)
                    Next
                Else
                    SubProducttoAdd = Product.SelectProductInformationsAndTaxValue_ByID(dthkj.Rows(0).Item("P_Barcod"), CompID, cmbBranches.SelectedValue)

                End If
                If Checker = 0 Then
                Else
                    ' Sub-product case: the parent P_Barcod gets quantity divided by Quntity and
                    ' cost multiplied by it, so 60 and 2 with Quntity 12 give 5 and 24. Any
                    ' exception here is swallowed and the update continues.
                    Try
                        Dim dt As DataTable = RelatedMaterialOfProduct.GetSubProductBarcodCount(dthkj.Rows(0).Item("P_Barcod"))
                        If dt.Rows.Count > 0 Then
                            BQin = CDbl(txtP_CurrentQty.Text / dthkj.Rows(0).Item("Quntity"))
                            Bcost = (Val(txtCost.Text) * dthkj.Rows(0).Item("Quntity"))

                            Product.UpdateProductBYbarcodAltrativ(dthkj.Rows(0).Item("P_Barcod"), BQin, Bcost, CompID, cmbBranches.SelectedValue)
                        End If
                    Catch ex As Exception
                    End Try


                End If

            End If

            ' A zero, blank or non-numeric minimum quantity is stored as 1.
            If Val(txtMinQty.Text) = 0 Then txtMinQty.Text = 1

            Dim Price3strconv As String = Price3
            ' With ReplaceP1P2 on and a positive third price, that price is stored through
            ' UpdateEncryptProducts with the bulk quantities. Price3 is then zeroed, so
            ' ModifyProduct writes 0 for it.
            If ReplaceP1P2 = True AndAlso Val(Price3strconv) > 0 Then
                Dim endcoder As Integer = Product.UpdateEncryptProducts(txtP_Barcode.Text, Price3strconv, txtBulkQuantity.Text, txtBulkQuantity2.Text)
                Price3 = 0
            End If


            ' A value of 1 in Cmb_Branches writes the same product to every branch of the company.
            ' Otherwise only the branch in cmbBranches is written.
            If Cmb_Branches.SelectedValue = 1 Then
                Dim dtBranch As New DataTable
                dtBranch = Branchs.GetAll_BranchsInformations(variables.CompID)

                For j = 0 To dtBranch.Rows.Count - 1
                    Call Product.ModifyProduct(txtP_Barcode.Text, txtP_Barcode.Text, txtSrlNo.Text, txtP_AName.Text, cmbUnitName.SelectedValue, cmbMainCatName.SelectedValue, CInt(Val(cmbSubCatName.SelectedValue)), Purchase_StoreNo, Val(cmbTax.SelectedValue), Val(PriceWithoutTaxes), Val(Price2), Val(Price3), Val(txtP_CurrentQty.Text), Val(txtMinQty.Text), Val(txtMaxQty.Text), txtNotes.Text, CInt(Val(Me.txtStartQty.Text)), Val(txtCost.Text), CInt(Val(Me.txtpPoints.Text)), Val(txtService.Text), CDbl(Val(txtDiscount.Text)), Trim(txtP_EDesc.Text), CB_IsActive.Checked, CB_Isvisible.Checked, Trim(txtLogoPath.Text), Val(txtStartQty.Text), CB_scale.Checked, Val(txtUpperDiscount.Text), Val(txtFirstCost.Text), Val(txtLastCost.Text), Val(txtLowestCost.Text), Val(txtHeightCost.Text), txtDisplayScreenPathcc.Text, cmboMainSupplier.SelectedValue, Val(txtValidPeriod.Text), CB_QtyLessThanZero.Checked, CB_Expenses.Checked, dtp_DateDayCount.Text, cb_EBT.Checked, cb_RequestID.Checked, CompID, dtBranch.Rows(j).Item("BranchNo"))

                Next

            Else
                Call Product.ModifyProduct(txtP_Barcode.Text, txtP_Barcode.Text, txtSrlNo.Text, txtP_AName.Text, cmbUnitName.SelectedValue, cmbMainCatName.SelectedValue, CInt(Val(cmbSubCatName.SelectedValue)), Purchase_StoreNo, Val(cmbTax.SelectedValue), Val(PriceWithoutTaxes), Val(Price2), Val(Price3), Val(txtP_CurrentQty.Text), Val(txtMinQty.Text), Val(txtMaxQty.Text), txtNotes.Text, CInt(Val(Me.txtStartQty.Text)), Val(txtCost.Text), CInt(Val(Me.txtpPoints.Text)), Val(txtService.Text), CDbl(Val(txtDiscount.Text)), Trim(txtP_EDesc.Text), CB_IsActive.Checked, CB_Isvisible.Checked, Trim(txtLogoPath.Text), Val(txtStartQty.Text), CB_scale.Checked, Val(txtUpperDiscount.Text), Val(txtFirstCost.Text), Val(txtLastCost.Text), Val(txtLowestCost.Text), Val(txtHeightCost.Text), txtDisplayScreenPathcc.Text, cmboMainSupplier.SelectedValue, Val(txtValidPeriod.Text), CB_QtyLessThanZero.Checked, CB_Expenses.Checked, dtp_DateDayCount.Text, cb_EBT.Checked, cb_RequestID.Checked, CompID, cmbBranches.SelectedValue)

            End If

            If withoutMsg = False Then
                Dim msgg As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
                msgg.ShowDialog()
            Else
                lbl_SaveDone.Visible = True
                lbl_AddAnotherProduct.Visible = True
            End If
            ' Alternate and anti lists are replaced: rows for the first row's barcode are deleted,
            ' then each saved row is inserted. An empty table calls the delete with an empty
            ' barcode. Errors are swallowed, so a failure mid-loop can leave a partial list.
            Try
                If dtAlterSave.Rows.Count > 0 Then
                    Product.Deletealter(dtAlterSave.Rows(0).Item("Barcod"))
                    For j = 0 To dtAlterSave.Rows.Count - 1
                        Product.InsertAlter(dtAlterSave.Rows(j).Item("Barcod"), dtAlterSave.Rows(j).Item("BAlter"), CompID, cmbBranches.SelectedValue)
                    Next
                Else
                    Product.Deletealter("")
                End If
                If dtAntiSave.Rows.Count > 0 Then
                    Product.Deleteanti(dtAntiSave.Rows(0).Item("Barcod"))
                    For j = 0 To dtAntiSave.Rows.Count - 1
                        Product.InsertAnti(dtAntiSave.Rows(j).Item("Barcod").trim, dtAntiSave.Rows(j).Item("BAlter").trim)
                    Next
                Else
                    Product.Deleteanti("")
                End If
            Catch ex As Exception

            End Try


            ' Per-store quantity: an existing row for the chosen store is updated when txtQtyStore
            ' has text. A new row is inserted only for a non-zero quantity, using the converted
            ' cost.
            Dim dtmulte As New DataTable
            dtmulte = Product.getMultQTy(txtP_Barcode.Text, CmbStoreQty.SelectedValue, CompID, cmbBranches.SelectedValue)
            If dtmulte.Rows.Count > 0 Then
                If txtQtyStore.Text <> "" AndAlso txtQtyStore.Text <> String.Empty Then
                    Product.UpdatetMultQTy(txtP_Barcode.Text, CmbStoreQty.SelectedValue, txtQtyStore.Text, CompID, cmbBranches.SelectedValue)

                End If
            Else
                If txtQtyStore.Text <> "" AndAlso txtQtyStore.Text <> String.Empty Then
                    If Val(txtQtyStore.Text) = 0 Then
                    Else
                        Product.InsertMulteQty(txtP_Barcode.Text, CmbStoreQty.SelectedValue, txtQtyStore.Text, txtCost.Text, CompID, cmbBranches.SelectedValue)
                    End If

                End If
            End If
            BCheckInMulte = False
            'create expance for money
            'add expance for money
            If CB_Expenses.Checked = True Then
                ' An expense is recorded only when added quantity is positive. It uses the entered
                ' cost times that quantity, so cost 2.5 and quantity 4 give 10.00.
                Dim Expance_No As Integer
                Dim Expance_Amount As Decimal
                Dim Notes As String = ""
                Dim DayCount As String = ""
                Dim Newvalue As Decimal
                Expance_Amount = 0.0
                Expance_No = 1
                ' The day number for the expense is the first line of Pos.txt in the current
                ' directory. A missing file raises an exception here.
                Dim readerDay As New StreamReader(Directory.GetCurrentDirectory & "\Pos.txt")
                DayCount = readerDay.ReadLine
                readerDay.Close()
                If Val(txtAddQty.Text) > 0 Then
                    Newvalue = Convert.ToDouble(myCost) * Val(txtAddQty.Text)
                    Expance_Amount = Newvalue.ToString("#.00")
                    Notes = cmbSubCatName.Text & " " & txtP_AName.Text & " " & txtP_Barcode.Text
                    ' The expense number is the last stored serial plus one.
                    Expance_No = Val(Expense.GetLastSrl_Expense) + 1
                    Dim MyEx As New Expense(Expance_No, 1, Expance_Amount, Now.Date, Notes, True, Val(DayCount), My.Settings.UserId)
                    MyEx.SaveExpense()
                End If
            End If

            ' Labels are printed for the added quantity when setting 5 is "T" or the print-label
            ' box is checked. A quantity of zero prints nothing.
            Dim PrintQtt As String = Val(txtAddQty.Text)
            If arrSettings(5).ToString = "T" Or CB_PrintLabel.Checked = True Then
                If CDbl(PrintQtt) <> 0 Then
                    Dim strPhone As String = ""
                    ' The phone line is added only when its checkbox is ticked and the phone box
                    ' is not blank.
                    If (cb_PrintPhoneNo.Checked And txtPhoneNo.Text.Trim <> "") Then
                        strPhone = "Tel : " & txtPhoneNo.Text
                    End If

                    Call PrintCrystalReport.ProductBarcodeCR(BarcodeTest.Text, txtCompanyName.Text, strPhone, txtNote.Text, PrintQtt, txtP_Barcode.Text.Length, CompID, cmbBranches.SelectedValue)
                End If
            End If

            If IsSavebtn = True Then
                DisableControls()
                ClearComponetns()

                cb_EBT.Checked = False
                cb_RequestID.Checked = False
            Else
                Call UpdateLastValues()
                ClearComponetns()
                txtP_Barcode.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Stores the current store, main and sub category, tax text and unit through
    ''' LastValue.ModifyLastValues; called after an update that is not from the save button.
    ''' </summary>
    Private Sub UpdateLastValues()
        Call LastValue.ModifyLastValues(cmbStoreName.SelectedValue, cmbMainCatName.SelectedValue, cmbSubCatName.SelectedValue, cmbTax.Text, cmbUnitName.SelectedValue)

    End Sub

    ''' <summary>
    ''' Asks for confirmation in Arabic or English depending on InterfaceLanguage, then removes the
    ''' product identified by txtP_No for the selected branch.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        Dim MsgChk As MsgBoxResult

        If InterfaceLanguage = InterfaceArabic Then
            MsgChk = MessageBox.Show("هل أنت متأكد من الحذف ؟", "حذف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            MsgChk = MessageBox.Show("Are you sure you want to Delete thi item ? ", "Delete ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If

        If MsgChk = MsgBoxResult.Yes Then
            Dim Deleteid As Integer = Product.RemoveProduct(txtP_No.Text, CompID, cmbBranches.SelectedValue)
            ' RemoveProduct returns 1 on success and 123 when the item is already in use; any
            ' other value is reported as a failed delete.
            If Deleteid = 1 Then
                Dim msgg As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                msgg.ShowDialog()
                ' After a successful delete the form is cleared, including the barcode, and
                ' controls are disabled until New is pressed.
                ClearComponetns()
                txtP_Barcode.Clear()
                DisableControls()
            ElseIf Deleteid = 123 Then
                Dim msgg As New frm_Msg(ChangeMessages("Thisitemalreadyused"), False, 0)
                msgg.ShowDialog()
            Else
                Dim msgg As New frm_Msg(ChangeMessages("DeleteNotCompletedSuccessfully"), False, 0)
                msgg.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the form into add mode: clears and enables the fields, prefills from last values
    ''' and leaves only Save and Refresh active on the toolbar.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Call EnableControls()
        Call ClearComponetns()

        cb_EBT.Checked = False
        cb_RequestID.Checked = False
        txtP_Barcode.Focus()
        txtP_Barcode.SelectAll()
        Call GetLastValueData()
        btn_StripSave.Enabled = True
        btn_StripRefresh.Enabled = True
        btn_StripExit.Enabled = False
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False

        Btn_TakePicture.Enabled = True
        Btn_TakeClip.Enabled = True
        cmbBranches.Enabled = True
        ' Opr = 1 marks the form as adding a new record.
        Opr = 1

        ' Default supplier 1 and the first main category are preselected. A failure here is only
        ' printed to the debug output, so the form stays usable.
        Try
            cmboMainSupplier.SelectedValue = 1
            cmbMainCatName.SelectedIndex = 0
            cmbTax.Enabled = True
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Dim array() As String
        array = programsettings.GetAllSettings(1, variables.CompID, variables.LocalBranchNo)

        ' When setting 101 is True and setting 218 is False, the added-quantity and
        ' current-quantity boxes stay disabled for new products.
        If array(101) = True And array(218) = False Then
            txtAddQty.Enabled = False
            txtP_CurrentQty.Enabled = False
        End If
    End Sub

End Class
