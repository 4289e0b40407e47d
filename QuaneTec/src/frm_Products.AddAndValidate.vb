' Saves a product entered on the products form, and switches the form into edit mode. AddNewRecord
' first calls Validation, which returns True on failure, then turns the entered prices and costs
' into pre-tax values. It saves the product for one branch or for every branch, and branches on
' the integer result. Only a result of 0 goes on to write the alternate and anti rows and the
' per-store quantity, show a message, print a label, log an expense and open the related-items
' form. The method reads form-level state set before the call, including IsAddNew,
' CompanyIncludeTax, SalePriceType, ReplaceP1P2, dtAlterSave and dtAntiSave.
Imports POSBuissnes
Imports POSDataAccess
Imports System.Data.SqlClient
Imports System.IO
Imports System.Management
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft

Partial Public Class frm_Products
	Inherits Form

	''' <summary>
	''' IsSavebtn chooses how the form is reset at the end: True disables the controls, False leaves
	''' them enabled and focuses the barcode box for the next entry. A result of -1 or 1 returns
	''' early, so the entered data stays on screen.
	''' </summary>
	Private Sub AddNewRecord(Optional ByVal IsSavebtn As Boolean = False)
		Dim _BarCode As String
		Dim nCostPrice As System.Decimal
		Dim _SavePrice2 As Double
		Dim _SavePrice3 As Double
		Dim _Result As Integer
		Dim Flavors As New POSBuissnes.Flavors

		' Validation returns True when it finds a problem, after showing its own message.
		' SkipControls is set so the caller can tell the save stopped here.
		If Validation() = True Then
			SkipControls = True
			Exit Sub
		End If
		_BarCode = Product.GetMaxNo("Products", "P_ID", "")
		'Internal tax
		Dim finalPrice As Double = CDbl(Val(Me.cmbTax.GetItemText(cmbTax.SelectedItem)) / 100) + 1

		' finalPrice is 1 plus the tax rate shown in cmbTax as a percent. An item text of 15 gives
		' 1.15, so a price of 115 is saved as 100. nCostPrice is captured before the cost boxes
		' are divided below, so the expense entry later uses the cost as typed.
		nCostPrice = Val(txtCost.Text)
		' Prices are divided down to pre-tax when the company does not include tax, or when it
		' does and SalePriceType is 1. Under ReplaceP1P2, price 3 is never divided.
		If Not CompanyIncludeTax Then
			PriceWithoutTaxes = Val(txtp_Price1.Text) / Val(finalPrice)
			_SavePrice2 = Val(txtp_Price2.Text) / Val(finalPrice)
			If ReplaceP1P2 = True Then
				_SavePrice3 = Val(txtp_Price3.Text)
			Else
				_SavePrice3 = Val(txtp_Price3.Text) / Val(finalPrice)
			End If
		Else
			If SalePriceType = 1 Then
				PriceWithoutTaxes = Val(txtp_Price1.Text) / Val(finalPrice)
				_SavePrice2 = Val(txtp_Price2.Text) / Val(finalPrice)
				If ReplaceP1P2 = True Then
					_SavePrice3 = Val(txtp_Price3.Text)
				Else
					_SavePrice3 = Val(txtp_Price3.Text) / Val(finalPrice)
				End If
			Else
				' With tax included and SalePriceType other than 1, every price is saved exactly
				' as entered.
				PriceWithoutTaxes = Val(txtp_Price1.Text)
				_SavePrice2 = Val(txtp_Price2.Text)
				If ReplaceP1P2 = True Then
					_SavePrice3 = Val(txtp_Price3.Text)
				Else
					_SavePrice3 = Val(txtp_Price3.Text)
				End If

			End If
		End If

		' Costs are divided in the text boxes themselves, and the Product constructor reads them
		' back from there. With tax included this runs for any SalePriceType other than 0, while
		' the price step above divides only for 1. Only txtCost is listed under the 0 case, and it
		' is left as typed.
		If Not CompanyIncludeTax Then
			txtCost.Text = Val(txtCost.Text) / Val(finalPrice)
			txtFirstCost.Text = Val(txtFirstCost.Text) / Val(finalPrice)
			txtLastCost.Text = Val(txtLastCost.Text) / Val(finalPrice)
			txtLowestCost.Text = Val(txtLowestCost.Text) / Val(finalPrice)
			txtHeightCost.Text = Val(txtHeightCost.Text) / Val(finalPrice)
		Else
			If SalePriceType = 0 Then
				txtCost.Text = txtCost.Text
			Else
				txtCost.Text = Val(txtCost.Text) / Val(finalPrice)
				txtFirstCost.Text = Val(txtFirstCost.Text) / Val(finalPrice)
				txtLastCost.Text = Val(txtLastCost.Text) / Val(finalPrice)
				txtLowestCost.Text = Val(txtLowestCost.Text) / Val(finalPrice)
				txtHeightCost.Text = Val(txtHeightCost.Text) / Val(finalPrice)
			End If
		End If

		' Val gives 0 for blank or non-numeric text, so an empty minimum quantity is saved as 1.
		If Val(txtMinQty.Text) = 0 Then
			txtMinQty.Text = 1
		End If

		Dim p_PriceGive As String
		Dim nCompID As Double


		p_PriceGive = _SavePrice3
		' Under ReplaceP1P2, price 3 is written separately with the two bulk quantities, and the
		' product row then receives 0 as its price 3.
		If (ReplaceP1P2) Then

			Dim _Result0 As Integer = Product.InsertEncryptProducts(txtP_Barcode.Text, p_PriceGive, txtBulkQuantity.Text, txtBulkQuantity2.Text)
			_SavePrice3 = 0
		End If


		' nCompID is passed only by the update path, in the slot where the add path passes
		' Val(txtService.Text).
		nCompID = Product.selectCompnayService

		' The add path saves to Purchase_StoreNo, while the update path uses the store chosen in
		' cmbStoreName.
		If IsAddNew Then
			Dim ProductObj As New Product(txtP_Barcode.Text, txtP_Barcode.Text, Val(txtSrlNo.Text), txtP_AName.Text, cmbUnitName.SelectedValue, cmbMainCatName.SelectedValue, cmbSubCatName.SelectedValue, Purchase_StoreNo, cmbTax.SelectedValue, Val(PriceWithoutTaxes), Val(_SavePrice2), Val(_SavePrice3), Math.Round(Val(txtP_CurrentQty.Text), 3), Math.Round(Val(txtMinQty.Text)), Math.Round(Val(txtMaxQty.Text)), txtNotes.Text, Math.Round(Val(txtStartQty.Text)), Val(txtCost.Text), Math.Round(Val(txtpPoints.Text)), Val(txtService.Text), Val(txtDiscount.Text), Trim(txtP_EDesc.Text), CB_IsActive.Checked, CB_Isvisible.Checked, Trim(txtLogoPath.Text), Math.Round(Val(txtStartQty.Text)), CB_scale.Checked, Val(txtUpperDiscount.Text), Val(txtFirstCost.Text), Val(txtLastCost.Text), Val(txtLowestCost.Text), Val(txtHeightCost.Text), Me.txtDisplayScreenPathcc.Text, cmboMainSupplier.SelectedValue, Val(txtValidPeriod.Text), CB_QtyLessThanZero.Checked, CB_Expenses.Checked, dtp_DateDayCount.Text, cb_EBT.Checked, cb_RequestID.Checked, CompID, Me.cmbBranches.SelectedValue)
			' Index 0 means every branch. One ProductObj is reused with only _BranchID changed, and
			' _Result keeps the first branch's result that is not 0. With no branch rows the loop is
			' skipped and _Result stays 1.
			If Cmb_Branches.SelectedIndex = 0 Then
				Dim branchsTable As New DataTable
				branchsTable = Branchs.GetAll_BranchsInformations(CompID)
				Dim numBranchs As Integer = branchsTable.Rows.Count - 1
				_Result = 1
				For index As Integer = 0 To numBranchs


					ProductObj._BranchID = branchsTable.Rows(index).Item("BranchNo")

					Dim branchResult As Integer = ProductObj.SaveProduct
					If index = 0 OrElse _Result = 0 Then _Result = branchResult
				Next
			Else
				_Result = ProductObj.SaveProduct
			End If
		Else
			Dim ProductObj As New Product(txtP_Barcode.Text, txtP_Barcode.Text, Val(txtSrlNo.Text), txtP_AName.Text, cmbUnitName.SelectedValue, cmbMainCatName.SelectedValue, cmbSubCatName.SelectedValue, cmbStoreName.SelectedValue, cmbTax.SelectedValue, Val(PriceWithoutTaxes), Val(_SavePrice2), Val(_SavePrice3), Math.Round(Val(txtP_CurrentQty.Text), 3), Math.Round(Val(txtMinQty.Text)), Math.Round(Val(txtMaxQty.Text)), txtNotes.Text, Math.Round(Val(txtStartQty.Text)), Val(txtCost.Text), Math.Round(Val(txtpPoints.Text)), nCompID, Val(txtDiscount.Text), Trim(txtP_EDesc.Text), CB_IsActive.Checked, CB_Isvisible.Checked, Trim(txtLogoPath.Text), Math.Round(Val(txtStartQty.Text)), CB_scale.Checked, Val(txtUpperDiscount.Text), Val(txtFirstCost.Text), Val(txtLastCost.Text), Val(txtLowestCost.Text), Val(txtHeightCost.Text), Me.txtDisplayScreenPathcc.Text, cmboMainSupplier.SelectedValue, Val(txtValidPeriod.Text), CB_QtyLessThanZero.Checked, CB_Expenses.Checked, dtp_DateDayCount.Text, cb_EBT.Checked, cb_RequestID.Checked, CompID, Me.cmbBranches.SelectedValue)
			' The update path treats SelectedValue 1 as all branches, unlike the add path's index
			' 0. _Result keeps only the last branch's result. With no branch rows it keeps its
			' default of 0 and is handled as a success.
			If (Cmb_Branches.SelectedValue = 1) Then

				Dim branchs1 As New DataTable
				branchs1 = Branchs.GetAll_BranchsInformations(CompID)
				Dim numBranchs As Integer = branchs1.Rows.Count - 1

				For index As Integer = 0 To numBranchs


					ProductObj._BranchID = branchs1.Rows(index).Item("BranchNo")

					_Result = ProductObj.SaveProduct
				Next
			Else
				_Result = ProductObj.SaveProduct

			End If

		End If


		' 0 is the success code. Alternate rows are saved with company and branch, and anti rows
		' are saved with only the two values taken from the row.
		If _Result = 0 Then

			If dtAlterSave.Rows.Count > 0 Then
				For indexAlter As Integer = 0 To dtAlterSave.Rows.Count - 1
					Product.InsertAlter(dtAlterSave.Rows(indexAlter).Item("Barcod"), dtAlterSave.Rows(indexAlter).Item("BAlter"), CompID, cmbBranches.SelectedValue)
				Next
			End If
			If dtAntiSave.Rows.Count > 0 Then
				For indexAnti As Integer = 0 To dtAntiSave.Rows.Count - 1
					Product.InsertAnti(dtAntiSave.Rows(indexAnti).Item("Barcod"), dtAntiSave.Rows(indexAnti).Item("BAlter"))
				Next
			End If

		End If

		' This runs only when the save returned 0. An existing row is updated even with 0. A new
		' row is inserted only for a nonzero quantity. Text is read with Val, so non-numeric text
		' counts as 0, and CInt rounds decimals.
		If _Result = 0 Then
		Dim getExistMultQty As New DataTable
		getExistMultQty = Product.getMultQTy(txtP_Barcode.Text, CmbStoreQty.SelectedValue, CompID, cmbBranches.SelectedValue)

		If getExistMultQty.Rows.Count > 0 Then

			If txtQtyStore.Text <> "" AndAlso txtQtyStore.Text <> String.Empty Then
				Product.UpdatetMultQTy(txtP_Barcode.Text, CInt(CmbStoreQty.SelectedValue), CInt(Val(txtQtyStore.Text)), CompID, cmbBranches.SelectedValue)
			End If
		Else

			If txtQtyStore.Text <> "" AndAlso txtQtyStore.Text <> String.Empty Then
				If CDbl(Val(txtQtyStore.Text)) <> 0 Then
					Product.InsertMulteQty(txtP_Barcode.Text, CInt(CmbStoreQty.SelectedValue), CInt(Val(txtQtyStore.Text)), CDbl(Val(txtCost.Text)), CompID, cmbBranches.SelectedValue)
				End If
			End If
		End If
		End If

		' BCheckInMulte is cleared whatever the save result was.
		BCheckInMulte = False

		If _Result = 0 Then

			lbl_SaveDone.Visible = True
			lbl_AddAnotherProduct.Visible = True
			Dim PrintQty As String
			Dim TelNo As String

			' The label print count is the current quantity. Val turns non-numeric text into 0
			' before it becomes a string again.
			PrintQty = Val(txtP_CurrentQty.Text)
			TelNo = ""

			' When withoutMsg is True, no dialog is shown and the save labels stay visible.
			' Printing can still happen.
			If withoutMsg = False Then
				If InterfaceLanguage = InterfaceArabic Then
					Dim fmsg As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
					fmsg.ShowDialog()
					lbl_SaveDone.Visible = False
					lbl_AddAnotherProduct.Visible = False

					' A label prints when setting 5 is "T" or the checkbox is ticked. Or and And
					' evaluate both sides. The two language branches differ only in the spacing of
					' the "Tel :" prefix.
					If ((arrSettings(5).ToString) = "T") Or CB_PrintLabel.Checked = True Then
						If cb_PrintPhoneNo.Checked = True And txtPhoneNo.Text.Trim <> "" Then
							TelNo = "Tel :  " & txtPhoneNo.Text
						End If
						Call PrintCrystalReport.ProductBarcodeCR(BarcodeTest.Text, txtCompanyName.Text, TelNo, txtNote.Text, PrintQty, txtP_Barcode.Text.Length, CompID, LocalBranchNo)
					End If
				Else
					Dim fmsg As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
					fmsg.ShowDialog()
					lbl_SaveDone.Visible = False
					lbl_AddAnotherProduct.Visible = False

					If ((arrSettings(5).ToString) = "T") Or CB_PrintLabel.Checked = True Then
						If cb_PrintPhoneNo.Checked = True And txtPhoneNo.Text.Trim <> "" Then
							TelNo = "Tel : " & txtPhoneNo.Text
						End If
						Call PrintCrystalReport.ProductBarcodeCR(BarcodeTest.Text, txtCompanyName.Text, TelNo, txtNote.Text, PrintQty, txtP_Barcode.Text.Length, CompID, LocalBranchNo)
					End If
				End If
			Else
				If ((arrSettings(5).ToString) = "T") Or CB_PrintLabel.Checked = True Then
					If cb_PrintPhoneNo.Checked = True And txtPhoneNo.Text.Trim <> "" Then
						TelNo = "Tel : " & txtPhoneNo.Text
					End If
					Call PrintCrystalReport.ProductBarcodeCR(BarcodeTest.Text, txtCompanyName.Text, TelNo, txtNote.Text, PrintQty, txtP_Barcode.Text.Length, CompID, LocalBranchNo)
				End If
			End If
			'---------------------------
			If CB_Expenses.Checked = True Then

				Dim PriceCost As Decimal

				Dim CostAfterMultaple As Decimal
				Dim Desc As String
				Dim SrlNo As Integer
				Dim StoreNo As Integer
				Dim PosNo As String = ""
				' The POS number is the first line of Pos.txt in the current directory.
				' StreamReader throws FileNotFoundException if that file is absent, and a blank
				' line makes Val(PosNo) 0.
				Dim myFile2 As StreamReader = New StreamReader(Directory.GetCurrentDirectory() & "\Pos.txt")
				PosNo = myFile2.ReadLine()

				Desc = ""
				PriceCost = 0
				SrlNo = 1
				myFile2.Close()
				StoreNo = 1

				If Val(txtAddQty.Text) > 0 Then

					' Example: a typed cost of 2.5 and an added quantity of 4 give 10, formatted
					' as "10.00". "#.00" drops the leading zero below 1, so 0.5 becomes ".50",
					' which converts back to 0.5.
					CostAfterMultaple = nCostPrice * Val(txtAddQty.Text)
					PriceCost = CostAfterMultaple.ToString("#.00")
					Desc = cmbSubCatName.Text & " " & txtP_AName.Text & " " & txtP_Barcode.Text
					' The serial is one past the last expense serial. When that value is not
					' numeric, Val gives 0 and the serial becomes 1.
					SrlNo = Val(Expense.GetLastSrl_Expense) + 1
					Dim Expenseobj As New Expense(SrlNo, StoreNo, PriceCost, Date.Now.Date, Desc, True, CInt(Val(PosNo)), My.Settings.UserId)
					Expenseobj.SaveExpense()

				End If


			End If

		Else
			' Both -1 and 1 leave before UpdateLastValues and the reset. Any other nonzero result
			' shows no message and falls through to them.
			If _Result = -1 Then
				Dim fmsg As New frm_Msg(ChangeMessages("UnsuccessfullySaveProductDescriptionalreadyusedpleaseChooseanothername"), False, 0)
				fmsg.ShowDialog()

				Exit Sub
			ElseIf _Result = 1 Then
				Dim fmsg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
				fmsg.ShowDialog()
				Exit Sub
			End If

		End If

		' UpdateLastValues is reached after a success or after any nonzero result other than -1
		' and 1.
		UpdateLastValues()


		If CB_RelatedItems.Checked = True Then
			' The related-items form opens only if it is not already loaded. btnNew_Click prepares
			' it before the subgroup, barcode and name are filled in. The name matches the
			' interface language.
			If Not IsLoaded("frmRelatedMaterialOfProduct") Then
				Dim frmRelatedSubGroup As New frm_RelatedMaterialOfProduct2
				frmRelatedSubGroup.MdiParent = Me.MdiParent
				frmRelatedSubGroup.Show()
				frmRelatedSubGroup.btnNew_Click("", New System.EventArgs)

				frmRelatedSubGroup.cmbsubGroup.Text = Me.cmbSubCatName.Text
				frmRelatedSubGroup.txtbarcode.Text = Me.txtP_Barcode.Text

				If InterfaceLanguage = InterfaceArabic Then
					frmRelatedSubGroup.cmbproduct2.Text = txtP_AName.Text
				Else
					frmRelatedSubGroup.cmbproduct2.Text = txtP_EDesc.Text
				End If


			End If

		End If


		' The EBT and RequestID boxes are cleared explicitly only on this path, apart from
		' whatever ClearComponetns resets.
		If IsSavebtn = True Then

			DisableControls()
			ClearComponetns()
			cb_EBT.Checked = False
			cb_RequestID.Checked = False

		Else
			ClearComponetns()
			Me.txtP_Barcode.Focus()
		End If

	End Sub
	''' <summary>
	''' True means invalid. Checks run in order and stop at the first failure, and the failing
	''' control gets focus so the user lands on the field to correct.
	''' </summary>
	Private Function Validation() As Boolean
		If cmbMainCatName.SelectedIndex = -1 Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseChoosemainCategory"), False, 0)
			fmsg.ShowDialog()
			cmbMainCatName.Focus()
			Return True
		ElseIf cmbSubCatName.SelectedIndex = -1 Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseChoosesubCategory"), False, 0)
			fmsg.ShowDialog()
			cmbSubCatName.Focus()
			Return True
		ElseIf cmbUnitName.SelectedIndex = -1 Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseChooseUnit"), False, 0)
			fmsg.ShowDialog()
			cmbUnitName.Focus()
			Return True
		ElseIf CheckEmptyText(txtP_AName) = True Then
			Return True
		ElseIf CheckEmptyText(txtP_Barcode) = True Then
			Return True
		ElseIf CheckEmptyText(txtP_AName) = True Then
			Return True
		ElseIf Not IsNumeric(txtp_Price1.Text) Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
			fmsg.ShowDialog()
			txtp_Price1.Focus()
			txtp_Price1.SelectAll()
			Return True
		ElseIf Not IsNumeric(txtp_Price2.Text) Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
			fmsg.ShowDialog()
			txtp_Price2.Focus()
			txtp_Price2.SelectAll()
			Return True
		ElseIf txtp_Price3.Text.Trim <> "" AndAlso Not IsNumeric(txtp_Price3.Text) Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
			fmsg.ShowDialog()
			txtp_Price3.Focus()
			txtp_Price3.SelectAll()
			Return True
		ElseIf Not IsNumeric(txtP_CurrentQty.Text) Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
			fmsg.ShowDialog()
			txtP_CurrentQty.Focus()
			txtP_CurrentQty.SelectAll()
			Return True
		ElseIf txtMaxQty.Text.Trim <> "" AndAlso Not IsNumeric(txtMaxQty.Text) Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
			fmsg.ShowDialog()
			txtMaxQty.Focus()
			txtMaxQty.SelectAll()
			Return True
		ElseIf txtMinQty.Text.Trim <> "" AndAlso Not IsNumeric(txtMinQty.Text) Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
			fmsg.ShowDialog()
			txtMinQty.Focus()
			txtMinQty.SelectAll()
			Return True
		ElseIf txtSellLinmit.Text.Trim <> "" AndAlso Not IsNumeric(txtSellLinmit.Text) Then
			Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
			fmsg.ShowDialog()
			txtSellLinmit.Focus()
			txtSellLinmit.SelectAll()
			Return True
		End If

		Return False
	End Function

	''' <summary>
	''' Sets Opr to 2 and copies the barcode into the item fields of the other tabs. It leaves only
	''' Save and Refresh enabled on the toolbar, so the edit ends through one of them.
	''' </summary>
	Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
		Opr = 2
		txtItemNo.Text = txtP_Barcode.Text
		txtBarcodeItemBalance.Text = txtP_Barcode.Text
		txtSupplierComItemNo.Text = txtP_Barcode.Text
		EnableControls()
		Me.btn_StripNew.Enabled = False
		btn_StripUpdate.Enabled = False
		btn_StripDelete.Enabled = False
		btn_StripSave.Enabled = True
		btn_StripRefresh.Enabled = True
		btn_StripExit.Enabled = False
		Me.Btn_TakePicture.Enabled = True
		Me.Btn_TakeClip.Enabled = True
		Me.txtp_Price1.Focus()
		Dim arr() As String
		' Settings are reloaded on each click, so a change to these entries applies without
		' reopening the form. CBool throws if either entry holds text it cannot convert.
		arr = programsettings.GetAllSettings(1, CompID, LocalBranchNo)
		If CBool(arr(101)) = True And CBool(arr(218)) = False Then
			Me.txtAddQty.Enabled = False
			Me.txtP_CurrentQty.Enabled = False
		End If
	End Sub

End Class
