' Switches the product form between a read-only browsing state and an editing state, and runs the
' save command. DisableControls and EnableControls each call EnableButtons first, so both leave
' the toolbar in its browse state: New and Exit on, Save off. DisableButtons is the opposite
' state, with only Save on. Saving checks cost against the first price and runs checkValid, then
' branches on Opr: 1 adds a record after a duplicate-barcode check, and 2 updates one, possibly
' after an activation dialog. When IsPurchases is set, the barcode is copied to PurBarcode and the
' form is disposed after saving.
Imports System.Data.SqlClient
Imports POSDataAccess
Imports POSBuissnes
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.DirectoryServices
Imports System.Web
Imports WebEye

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Browse state of the toolbar: only New and Exit can be pressed.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    Private Sub DisableControls()
        ' Because EnableButtons runs first, locking the fields also resets the toolbar to browse
        ' state.
        Call EnableButtons()

        dtp_DateDayCount.Enabled = False
        txtMainCatNo.Enabled = False
        txtSubCatNo.Enabled = False
        txtMaxQty.Enabled = False
        txtMinQty.Enabled = False
        txtUnitNo.Enabled = False
        txtSrlNo.Enabled = False
        txtNotes.Enabled = False
        cmbTax.Enabled = False
        txtP_AName.Enabled = False
        txtP_Barcode.Enabled = False
        txtP_CurrentQty.Enabled = False
        txtAddQty.Enabled = False
        txtP_No.Enabled = False
        txtp_Price1.Enabled = False
        txtp_Price2.Enabled = False
        txtp_Price3.Enabled = False
        txtBulkQuantity.Enabled = False
        txtSellLinmit.Enabled = False
        txtStartQty.Enabled = False
        txtCost.Enabled = False
        txtpPoints.Enabled = False
        cmbMainCatName.Enabled = False
        CmbStoreQty.Enabled = False
        btn_SaveQty.Enabled = False
        txtQtyStore.Enabled = False
        cmboMainSupplier.Enabled = False
        cmbSubCatName.Enabled = False
        cmbUnitName.Enabled = False
        txtFirstCost.Enabled = False
        txtLastCost.Enabled = False
        txtLowestCost.Enabled = False
        txtHeightCost.Enabled = False
        txtService.Enabled = False
        txtDiscount.Enabled = False
        txtValidPeriod.Enabled = False
        txtUpperDiscount.Enabled = False

        Btn_SelectLogo.Enabled = False
        CB_IsActive.Enabled = False
        CB_Isvisible.Enabled = False
        CB_QtyLessThanZero.Enabled = False
        CB_scale.Enabled = False
        txtP_EDesc.Enabled = False
        btn_SaveNext.Enabled = False
        CB_RelatedItems.Enabled = False
        btn_Cancel.Enabled = False
        btn_DeleteLogo.Enabled = False
        btn_BarcodItemM.Enabled = False
        btn_AutoGenarateBarcode.Enabled = False
        Btn_Alternative.Enabled = False
        Btn_AdditionBarcode.Enabled = False
        Btn_AntiProducts.Enabled = False
        btn_DeleteDisplayScreenImage.Enabled = False
        btn_DisplayScreen.Enabled = False
        CB_Expenses.Enabled = False
        Btn_TakeClip.Enabled = False
        Btn_TakePicture.Enabled = False
        cb_EBT.Enabled = False
        cb_RequestID.Enabled = False
    End Sub

    ''' <summary>
    ''' Editing state of the toolbar: Save is the only strip button left enabled, so Exit is locked
    ''' as well.
    ''' </summary>
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True

    End Sub

    Private Sub EnableControls()
        ' Because this also calls EnableButtons, Save ends up disabled. A caller that wants Save
        ' usable must call DisableButtons after this method, not before.
        Call EnableButtons()
        dtp_DateDayCount.Enabled = True
        txtMainCatNo.Enabled = True
        txtSubCatNo.Enabled = True
        txtMaxQty.Enabled = True
        txtMinQty.Enabled = True
        txtUnitNo.Enabled = True
        txtSrlNo.Enabled = True
        txtNotes.Enabled = True
        cmbTax.Enabled = True
        txtP_AName.Enabled = True
        txtP_Barcode.Enabled = True
        ' Decides whether extra quantity may be typed. With the permission set and Opr = 2, a
        ' barcode that has related-material rows locks the field (for example, 3 rows gives False
        ' whatever ChangeItemQty is). Every other path uses one shared rule: if GSShowPurch is
        ' set, the field follows ChangeItemQty only when TransCount is True and is otherwise
        ' False. If GSShowPurch is not set, it simply follows ChangeItemQty.
        If AllowManufacturingQtyPermission = True Then
            If Opr = 2 Then
                Dim TableRelatedItems As DataTable
                Try
                    TableRelatedItems = RelatedMaterialOfProduct.selectBarcod(txtP_Barcode.Text)
                    If TableRelatedItems.Rows.Count > 0 Then
                        txtAddQty.Enabled = False
                    Else
                        If GSShowPurch Then
                            If TransCount = True Then
                                txtAddQty.Enabled = ChangeItemQty
                            Else
                                txtAddQty.Enabled = False
                            End If
                        Else
                            txtAddQty.Enabled = ChangeItemQty
                        End If

                    End If

                Catch ex As Exception
                    ' A failed related-material lookup falls back to the same shared rule used
                    ' when no rows are found.
                    If GSShowPurch Then
                        If TransCount = True Then
                            txtAddQty.Enabled = ChangeItemQty
                        Else
                            txtAddQty.Enabled = False
                        End If
                    Else
                        txtAddQty.Enabled = ChangeItemQty
                    End If
                End Try

            Else
                If GSShowPurch Then
                    If TransCount = True Then
                        txtAddQty.Enabled = ChangeItemQty
                    Else
                        txtAddQty.Enabled = False
                    End If
                Else
                    txtAddQty.Enabled = ChangeItemQty
                End If
            End If
        Else
            If GSShowPurch Then
                If TransCount = True Then
                    txtAddQty.Enabled = ChangeItemQty
                Else
                    txtAddQty.Enabled = False
                End If
            Else
                txtAddQty.Enabled = ChangeItemQty
            End If

        End If

        txtP_CurrentQty.Enabled = True
        txtP_No.Enabled = True
        txtp_Price1.Enabled = True
        txtp_Price2.Enabled = True
        txtp_Price3.Enabled = True
        txtBulkQuantity.Enabled = True
        txtSellLinmit.Enabled = True
        ' Start quantity follows TransCount alone, whatever the permission checks above decided.
        txtStartQty.Enabled = TransCount
        txtCost.Enabled = True
        txtpPoints.Enabled = True
        cmbMainCatName.Enabled = True
        CmbStoreQty.Enabled = True
        btn_SaveQty.Enabled = True
        txtQtyStore.Enabled = True
        cmbSubCatName.Enabled = True
        cmbUnitName.Enabled = True
        cmboMainSupplier.Enabled = True
        txtFirstCost.Enabled = True
        txtLastCost.Enabled = True
        txtLowestCost.Enabled = True
        txtHeightCost.Enabled = True
        txtService.Enabled = True
        txtDiscount.Enabled = True
        txtValidPeriod.Enabled = True
        txtUpperDiscount.Enabled = True

        Btn_SelectLogo.Enabled = True
        CB_IsActive.Enabled = True
        CB_Isvisible.Enabled = True
        CB_QtyLessThanZero.Enabled = True
        CB_scale.Enabled = True
        txtP_EDesc.Enabled = True
        btn_SaveNext.Enabled = True
        CB_RelatedItems.Enabled = True
        btn_Cancel.Enabled = True
        btn_DeleteLogo.Enabled = True
        btn_BarcodItemM.Enabled = True
        btn_AutoGenarateBarcode.Enabled = True
        Btn_AntiProducts.Enabled = True
        Btn_Alternative.Enabled = True
        Btn_AdditionBarcode.Enabled = True
        btn_DeleteDisplayScreenImage.Enabled = True
        btn_DisplayScreen.Enabled = True
        CB_Expenses.Enabled = True
        ' The picture and clip capture buttons stay off even in edit mode, so only other code can
        ' enable them.
        Btn_TakeClip.Enabled = False
        Btn_TakePicture.Enabled = False
        cb_EBT.Enabled = True
        cb_RequestID.Enabled = True

    End Sub
    ''' <summary>
    ''' When True, saving copies the barcode into PurBarcode and disposes the form once the save
    ''' finishes.
    ''' </summary>
    Public Property IsPurchases As Boolean
    Public Property PurBarcode As String
    Public Property IsAddNew As Boolean
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btn_StripSave.Click
        Dim f_msg As frm_Msg
        Dim objfrm As frm_Payment
        If IsPurchases Then
            ' This copy happens before any validation, so PurBarcode is set even if the save is
            ' then stopped.
            PurBarcode = txtP_Barcode.Text
        End If
        ' Val reads only the leading number, so non-numeric text counts as 0. For example, a cost
        ' of "12.5" against a price of "10" shows the message, resets the cost to "0" and stops
        ' the save. An empty price blocks any positive cost.
        If Val(txtCost.Text) > Val(txtp_Price1.Text) Then
            f_msg = New frm_Msg(ChangeMessages("Costgratherthansaleprice"), False, 0)
            f_msg.ShowDialog()
            txtCost.Text = "0"
            txtCost.Focus()
            Exit Sub
        End If
        If checkValid() = False Then Exit Sub
        ' Any captured image is written before the record is added or updated.
        If CaptureType > 0 Then SaveImageFile()
        If Opr = 1 Then
            ' The record is added only if CheckBarcode returns True. Declining the duplicate
            ' warning adds nothing.
            If CheckBarcode() Then Call AddNewRecord(True)
        ElseIf Opr = 2 Then
            ' When NoDaysReminder is False, an activation dialog must be answered first. A result
            ' of -1 cancels the update; any other value is passed to ActvateMass before updating.
            If NoDaysReminder = False Then
                objfrm = New frm_Payment(-1)
                objfrm.ShowDialog()
                If objfrm.V_ActvationType = -1 Then Exit Sub
                Call ActvateMass(objfrm.V_ActvationType)
            End If

            Call UpdateRecord(True)
        End If
        ' These resets also run when CheckBarcode refused the add, or when Opr is neither 1 nor 2.
        ' AddBarcode_Arr is replaced with a new empty list.
        CB_SortByID.Checked = True
        AddBarcode_Arr = New ArrayList
        If IsPurchases Then
            ' Closes the form opened for a purchase, as the last step of the save.
            MyBase.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Returns True unless a duplicate is found and the user answers No. The lookup runs only when
    ''' the first branch entry is selected; for any other branch the barcode is not checked.
    ''' </summary>
    Private Function CheckBarcode() As Boolean
        'Check if Barcode Is already used
        CheckBarcode = True
        If cmbBranches.SelectedIndex = 0 Then
            Dim Dt As New DataTable
            Dt = Product.CheckBarcode(Trim(txtP_Barcode.Text))
            If Dt.Rows.Count <> 0 Then
                Dim msg As String = ChangeMessages("ThisBarcodeUsedBefore")
                Dim JoinBranchName As String = ""
                For i As Integer = 0 To Dt.Rows.Count - 1
                    ' Each name is put in front of the previous text. With rows A then B, the
                    ' result is "B - A - ", ending with a separator.
                    JoinBranchName = Dt.Rows(i)("BranchNameAr") & " - " & JoinBranchName
                Next
                Dim result As DialogResult = MessageBox.Show(msg & "(" & JoinBranchName & ")", "Confirmation", MessageBoxButtons.YesNo)
                If result = DialogResult.Yes Then

                Else
                    ' Answering No clears the barcode, so the user must enter a new one before
                    ' saving again.
                    txtP_Barcode.Text = ""
                    Return False
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' A -1 type is ignored. Otherwise a new activation form is created only to call its
    ''' ActvateMass method, and is not shown here. Because the parameter is Object, the comparison
    ''' with -1 is made at run time.
    ''' </summary>
    Private Sub ActvateMass(ActvationType As Object)
        If ActvationType <> -1 Then
            Dim f_msg As String = ""
            Dim frm As New frm_ActivateTheProgram
            frm.ActvateMass(ActvationType)
        End If
    End Sub

End Class
