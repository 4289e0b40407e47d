' Turns each mouse click on the order-lines grid into an action on the clicked line. Depending on
' the column, the action is renaming, selecting, toggling a flag, deleting, or re-entering the
' quantity, unit price or line total. The handler reads grid row e.RowIndex together with row
' e.RowIndex of dtsAllTable.Tables(0), so the two are expected to keep the same order. Results go
' into that table and into form fields such as SelectedRowIndex, sItemName,
' dMaxDiscountForSelectedItem, PointCounter and the shared price and offer values. Password,
' keypad and confirmation dialogs gate the edits, and business-layer calls look up products and
' offers and record removed quantities. Order totals are then refreshed and focus returns to the
' barcode box, unless an Exit Sub has already left the handler.
Imports System.Data.OleDb
Imports System.Linq
Imports POSBuissnes
Imports POSDataAccess
Imports System.IO
Imports System.IO.Compression
Imports WebEye.Controls.WinForms
Imports System.Runtime.InteropServices
Imports System.Management
Partial Public Class frmFrontOffice
    Inherits Form

    ''' <summary>
    ''' A click on the column header arrives with RowIndex -1. Almost every branch below tests for
    ''' that, so a header click only reaches the offer lookup, the guarded Try block, the row
    ''' renumbering and the closing refresh.
    ''' </summary>
    Private Sub nformationOFOrdersGV_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles nformationOFOrdersGV.CellMouseClick



        ' Renaming needs a real data row, so header clicks skip this whole check.
        If e.RowIndex <> -1 Then

            ' Renaming is allowed only when the first dtCashier row has AllowSampleOperation set.
            If dtCashier.Rows(0).Item("AllowSampleOperation") Then
                Dim dt_loc_CheckPrice As DataTable
                ' The product is looked up by the P_ID of the table row at the clicked index,
                ' within the current company and local branch. The first returned row supplies
                ' P_Price1 for the test below.
                dt_loc_CheckPrice = Product.dtGetProductBarcodeByID22(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("P_ID"), CompID, LocalBranchNo)
                ' Both conditions are evaluated because this is And, not AndAlso. The rename
                ' dialog opens only for a Col_Column1 click on a product whose P_Price1 is zero.
                If e.ColumnIndex = Col_Column1.Index And dt_loc_CheckPrice.Rows(0).Item("P_Price1") = 0 Then
                    Dim frmChangeNItemName As New frm_ChangeItemName
                    ' The dialog starts from the name currently shown in the grid cell.
                    frmChangeNItemName.ItemName = nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value
                    frmChangeNItemName.ShowDialog()
                    ' Only an OK result writes the edited name back, and only through the grid
                    ' cell. Any other result leaves the line unchanged.
                    If frmChangeNItemName.DialogResult = Windows.Forms.DialogResult.OK Then
                        nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value = frmChangeNItemName.ItemName
                    End If
                End If
            End If
        End If
        ' The table is created up front so that the Count test below still works when the lookup
        ' throws.
        Dim dtOfferissue As New DataTable
        Try


        ' On a header click, Rows(-1) throws. The empty Catch swallows that and any lookup error,
        ' leaving dtOfferissue with no rows, so the offer test below is simply false.
        dtOfferissue = POSBuissnes.Offer.SelectOfferForItemNew(nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, CompID, LocalBranchNo)
        Catch ex As Exception
        End Try
        If dtOfferissue.Rows.Count > 0 Then
            ' A line that has an offer cannot have column 21 edited; the handler leaves at once.
            ' Because this Exit Sub happens before the Try block, MoneyRequired and the barcode
            ' focus at the end are skipped too.
            If e.ColumnIndex = 21 Then
                Exit Sub
            End If
        End If
        Try
            ' Column 25 toggles IsReplP1P2. A flag that is True is cleared. AndAlso checks
            ' RowIndex before the row is read, so header clicks never index the grid.
            If e.ColumnIndex = 25 AndAlso e.RowIndex <> -1 AndAlso nformationOFOrdersGV.Rows(e.RowIndex).Cells("IsReplP1P2").Value = True Then
                nformationOFOrdersGV.Rows(e.RowIndex).Cells("IsReplP1P2").Value = CheckState.Unchecked
            Else
                ' The flag is only set when Col_Qty is nonzero, so a line with quantity 0 stays
                ' unchecked whatever is clicked.
                If e.ColumnIndex = 25 AndAlso e.RowIndex <> -1 AndAlso nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Qty").Value <> 0 AndAlso nformationOFOrdersGV.Rows(e.RowIndex).Cells("IsReplP1P2").Value = False Then
                    nformationOFOrdersGV.Rows(e.RowIndex).Cells("IsReplP1P2").Value = CheckState.Checked
                End If

            End If


            ' Selection, the column 1 actions and deletion all use the clicked row, so they run
            ' only for data rows.
            If e.RowIndex <> -1 Then
                ' The default value for the selected line is SalePrice × Quantity; for example,
                ' 12.5 × 4 gives 50. The combo and column 1 branches below overwrite it.
                dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice") * dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity")

                ' This first takes the name displayed in Col_Column1. A column 1 click replaces it
                ' further down with the table's ItemName.
                sItemName = nformationOFOrdersGV.Item("Col_Column1", e.RowIndex).Value
                ' Throughout this handler, an ItemName starting with "*C" marks a combo line. For
                ' such lines the combo's alternatives are loaded on every click.
                If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") Then
                    GetAlternativesChoicesForSelectedCombo(e.RowIndex)

                End If
                nformationOFOrdersGV.Rows(e.RowIndex).Selected = True
                ' From here on, SelectedRowIndex equals e.RowIndex. Later statements read
                ' SelectedRowIndex (ButtonGroupID, the serial cleanup, the combo button name), so
                ' this assignment must come before them.
                SelectedRowIndex = e.RowIndex

                If e.ColumnIndex = 1 Then
                    If e.RowIndex <> -1 Then
                        If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") Then
                            ' The combo name is the text before the first underscore, with the
                            ' "*C" prefix kept; for example, "*CFamily_2" gives "*CFamily".
                            ComboNameForFlaver = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.Split("_")(0)
                            ' For combo lines, changing the discount is turned off and the stored
                            ' amount is zeroed.
                            bEnableChangeDiscount = False
                            dMaxDiscountForSelectedItem = 0
                        Else
                            ' For a normal line, its G_ID becomes ButtonGroupID. It is read
                            ' through SelectedRowIndex, which was just set to the same row.
                            ButtonGroupID = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("G_ID")
                            ' Lines with Price_Type 5 never rebuild the item panel. For other
                            ' lines the panel is rebuilt only when Pharmacy.txt exists in the
                            ' current working directory.
                            If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Price_Type") <> 5 Then
                                If System.IO.File.Exists(System.IO.Directory.GetCurrentDirectory & "\Pharmacy.txt") Then
                                    Dim srreader As New StreamReader(Directory.GetCurrentDirectory & "\Pharmacy.txt")
                                    ' Only the first line of the file is read, and the reader is
                                    ' closed before the value is used.
                                    Dim info1 As String = srreader.ReadLine()
                                    srreader.Close()
                                    ' CInt throws on text that is not numeric, which lands in the
                                    ' outer Catch and its warning message. A value of 1 shows the
                                    ' alternatives for the line's Barcode. Any other value falls
                                    ' through to arrSetting(96), where 0 shows the group's items.
                                    If CInt(info1) = 1 Then
                                        CreateItemOfAlterAndAddToPanel(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode"))
                                    ElseIf arrSetting(96) = 0 Then
                                        CreateItemOfGroupAndAddToPanel()
                                    End If
                                End If

                            End If
                            ' After the panels are built, discount changes are enabled again and
                            ' the row is reselected. The stored amount is recalculated from this
                            ' row's SalePrice and Quantity.
                            bEnableChangeDiscount = True
                            nformationOFOrdersGV.Rows(e.RowIndex).Selected = True
                            dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice") * dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity")

                            ' Clearing the combo name keeps a combo context from an earlier
                            ' selection from staying attached to this normal line.
                            ComboNameForFlaver = ""
                        End If
                        ' This is reset on every column 1 click. Only the combo quantity branch
                        ' further down sets it to True again.
                        bAllowSetMinimumAmountForKeypad = False
                        ' sItemName now holds the table's ItemName instead of the grid text taken
                        ' earlier.
                        sItemName = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString
                        If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") Then
                            ' For combo lines this is the second call in the same click, made
                            ' after sItemName has been updated.
                            GetAlternativesChoicesForSelectedCombo(e.RowIndex)
                        End If
                    End If
                End If

                'Check if has Combo And has print is edit Combo Qty

                'STX - Deleting Item From The Order
                If IsSplitAndMarge = False Then
                    ' Column 0 removes the line, but only while IsSplitAndMarge is False. Lines
                    ' with Price_Type 5 are never removed here.
                    If e.ColumnIndex = 0 AndAlso e.RowIndex <> -1 Then

                        If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Price_Type") <> 5 Then
                            Dim itemBarcodeTodelete As String = ""
                            ' The barcode is captured before the row can be deleted, since the
                            ' row's values can no longer be read once it is deleted.
                            itemBarcodeTodelete = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode").ToString

                            'IF THE Column Print Is Empty Or Null ( Not Print )

                            If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("NumberOfPrint").Equals(DBNull.Value) Or EditInvoiceNo <> 0 Then
                                ' There are two removal routes. A line with a null NumberOfPrint,
                                ' or any line while EditInvoiceNo is nonzero, is removed directly.
                                ' Otherwise a line with NumberOfPrint >= 0 takes the hold-password
                                ' route further down. Within the direct route, an empty
                                ' PasswordDeleteItems means only a confirmation is asked.
                                If PasswordDeleteItems = "" Then
                                    ' Removing a combo line from a saved order (nR_ID <> -1) is
                                    ' recorded with the hold number, the second column of the
                                    ' current user's record, the Barcodee and Col_Column1 cells,
                                    ' and the current time. Both quantities are passed as 0.
                                    If e.ColumnIndex = 0 And e.RowIndex <> -1 And nR_ID <> -1 And dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") Then
                                        POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, Date.Now, 0, 0)
                                    End If
                                    ' Normal lines are removed here after a confirmation. Combo
                                    ' lines skip to DeleteItemOfCombo, which handles the combo's
                                    ' rows without a dialog.
                                    If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") = False Then
#Region "Vb Delete Row From Dtsalltable"

                                        If InterfaceLanguage = InterfaceEnglish Then
                                            ' The English dialog defaults to Cancel (Button2). The
                                            ' localized dialog below defaults to OK (Button1), so
                                            ' pressing Enter behaves differently in the two
                                            ' languages.
                                            Dim Mresult As DialogResult = MessageBox.Show("Are you sure to went to delete the " & dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName") & " ? ", " Massage ", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                            If Mresult = DialogResult.OK Then 'Questionable
                                                ' The removal is recorded only for an order that has
                                                ' already been saved (nR_ID <> -1).
                                                If e.ColumnIndex = 0 And e.RowIndex <> -1 And nR_ID <> -1 Then
                                                    POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, Date.Now, 0, 0)
                                                End If
                                                'deleting from ditailitemserial
                                                For i As Integer = dsInformastionserial2.Tables(0).Rows.Count - 1 To 0 Step -1
                                                    ' The loop runs backwards so that RemoveAt does not
                                                    ' shift rows it has not visited yet. Every serial
                                                    ' row whose ProdactID equals this line's P_IDGV is
                                                    ' dropped. SelectedRowIndex equals the clicked row
                                                    ' here.
                                                    If nformationOFOrdersGV.Rows(SelectedRowIndex).Cells("P_IDGV").Value = dsInformastionserial2.Tables(0).Rows(i).Item("ProdactID") Then
                                                        dsInformastionserial2.Tables(0).Rows.RemoveAt(i)
                                                    End If
                                                Next
                                                Dim ProdDT As DataTable
                                                ' The product is read again by the Barcodee cell.
                                                ' Only products with positive P_Points change the
                                                ' point count.
                                                ProdDT = POSBuissnes.Product.GetProductInformations_ByID(nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, CompID, LocalBranchNo).Tables(0)
                                                If ProdDT.Rows(0).Item("P_Points") > 0 Then
                                                    ' A count of zero is left alone. Otherwise the
                                                    ' line's quantity is taken off; for example, 7
                                                    ' points with Quantity 3 leaves 4. A quantity that
                                                    ' Val reads as 0 removes a single point.
                                                    If PointCounter <> 0 Then
                                                        If Val(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity")) = 0 Then
                                                            PointCounter -= 1
                                                        Else
                                                            PointCounter -= Val(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity"))
                                                        End If

                                                        ' ParamCounterOfQty is kept equal to the new count.
                                                        ParamCounterOfQty = PointCounter
                                                    End If
                                                End If


                                                ' The quantity is zeroed just before Delete. Only
                                                ' the English branch does this.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") = 0

                                                ' After the delete, the row above becomes selected;
                                                ' deleting row 3 selects row 2. Deleting the first
                                                ' row selects whatever is now first, and sItemName
                                                ' follows it.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Delete()
                                                If nformationOFOrdersGV.Rows.Count > 0 Then
                                                    If e.RowIndex <> 0 Then
                                                        SelectedRowIndex = e.RowIndex - 1
                                                        sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString
                                                    Else
                                                        SelectedRowIndex = 0
                                                        sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString
                                                    End If
                                                    ' The stored amount is recalculated for the newly
                                                    ' selected line, so it no longer refers to the
                                                    ' deleted one.
                                                    dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("SalePrice") * dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity")
                                                    nformationOFOrdersGV.Rows(SelectedRowIndex).Selected = True
                                                End If

                                            End If
                                        Else

                                            ' The localized confirmation takes its text and title
                                            ' from ChangeMessages.
                                            If MessageBox.Show(ChangeMessages("SureDeleteItem") & dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName") & " ? ", ChangeMessages("Message"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
                                                If e.ColumnIndex = 0 And e.RowIndex <> -1 And nR_ID <> -1 Then
                                                    ' This branch records the P_IDGV cell of the
                                                    ' selected row as the item, while the English branch
                                                    ' passes the Barcodee cell.
                                                    POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(SelectedRowIndex).Cells("P_IDGV").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, Date.Now, 0, 0)
                                                End If
#End Region
                                                'deleting from ditailitemserial
                                                For i As Integer = dsInformastionserial2.Tables(0).Rows.Count - 1 To 0 Step -1
                                                    ' Same backward removal of the serial rows as in the
                                                    ' English branch, matched on P_IDGV.
                                                    If nformationOFOrdersGV.Rows(SelectedRowIndex).Cells("P_IDGV").Value = dsInformastionserial2.Tables(0).Rows(i).Item("ProdactID") Then
                                                        dsInformastionserial2.Tables(0).Rows.RemoveAt(i)
                                                    End If
                                                Next

                                                Dim ProdDT As DataTable
                                                ProdDT = POSBuissnes.Product.GetProductInformations_ByID(nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, CompID, LocalBranchNo).Tables(0)
                                                ' Same point adjustment as in the English branch:
                                                ' the line's quantity, or 1 for a zero quantity,
                                                ' comes off a nonzero count.
                                                If ProdDT.Rows(0).Item("P_Points") > 0 Then
                                                    If PointCounter <> 0 Then
                                                        If Val(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity")) = 0 Then
                                                            PointCounter -= 1
                                                        Else
                                                            PointCounter -= Val(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity"))
                                                        End If

                                                        ParamCounterOfQty = PointCounter
                                                    End If
                                                End If
                                                ' Unlike the English branch, the quantity is not
                                                ' zeroed first, and dMaxDiscountForSelectedItem is
                                                ' not recalculated afterwards.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Delete()
                                                If nformationOFOrdersGV.Rows.Count > 0 Then
                                                    If e.RowIndex <> 0 Then
                                                        SelectedRowIndex = e.RowIndex - 1
                                                        sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString
                                                    Else
                                                        SelectedRowIndex = 0
                                                        ' Removing the first row in this branch leaves
                                                        ' sItemName empty instead of reading the new first
                                                        ' row.
                                                        sItemName = ""
                                                    End If
                                                    nformationOFOrdersGV.Rows(SelectedRowIndex).Selected = True
                                                End If
                                                ' The item panel is cleared only after a localized
                                                ' removal.
                                                itemOfGroupPNL.Controls.Clear()
                                            End If

                                        End If
                                        ' When the order becomes empty, ReturnInvoice is cleared
                                        ' and AllowIncreaseQty is set. The next quantity entry
                                        ' therefore takes the path without the QtyInHold limit.
                                        If dtsAllTable.Tables(0).Rows.Count = 0 Then
                                            ReturnInvoice = False
                                            AllowIncreaseQty = True
                                        End If


#Region "Add Combo"
                                        ''''''''''''''''''''''''''''''''''''''''''''
                                    Else

                                        ' DeleteItemOfCombo receives the clicked index. Its
                                        ' Boolean result is not checked here.
                                        DeleteItemOfCombo(e.RowIndex)
                                    End If

#End Region
                                Else 'Available to delete hold items if the PasswordDeleteItems is not Empty
                                    ' When PasswordDeleteItems is set, a password dialog must
                                    ' match it before the same removal steps run. This path does
                                    ' not include the serial cleanup or the point adjustment.
                                    Using frmPwd As New frm_Password(False)
                                        frmPwd.ShowDialog()
                                        Dim pwd As String = ""
                                        ' If reading the returned value fails, the Catch leaves
                                        ' pwd empty. The CR/LF stripping makes an entry like
                                        ' "1234" plus a line break match "1234".
                                        Try
                                            pwd = frmPwd.returnVlue.ToString
                                            If pwd.Contains(vbNewLine) Then
                                                pwd = pwd.Replace(vbCr, "").Replace(vbLf, "")
                                            End If
                                        Catch ex As Exception

                                        End Try
                                        ' Apart from the password check, this repeats the normal
                                        ' removal: combo lines are recorded, and normal lines get
                                        ' a confirmation, a Delete and a new selection.
                                        If pwd = PasswordDeleteItems Then

                                            If e.ColumnIndex = 0 And e.RowIndex <> -1 And nR_ID <> -1 And dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") Then
                                                'هنا من المفروض نستخدم اسماء الاعمده 
                                                POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, Date.Now, 0, 0)
                                            End If
                                            If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") = False Then
                                                If InterfaceLanguage = InterfaceEnglish Then
                                                    Dim Mresult As DialogResult = MessageBox.Show("Are you sure to went to delete the " & dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName") & " ? ", " Massage ", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                                    If Mresult = DialogResult.OK Then 'Questionable
                                                        If e.ColumnIndex = 0 And e.RowIndex <> -1 And nR_ID <> -1 Then
                                                            POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, Date.Now, 0, 0)
                                                        End If

                                                        ' Here the row is deleted without first zeroing its
                                                        ' quantity.
                                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Delete()
                                                        If nformationOFOrdersGV.Rows.Count > 0 Then
                                                            If e.RowIndex <> 0 Then
                                                                SelectedRowIndex = e.RowIndex - 1
                                                                sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString
                                                            Else
                                                                SelectedRowIndex = 0
                                                                sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString
                                                            End If
                                                            ' The stored amount is recalculated for the newly
                                                            ' selected row, as in the English direct route.
                                                            dMaxDiscountForSelectedItem = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("SalePrice") * dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("Quantity")
                                                            nformationOFOrdersGV.Rows(SelectedRowIndex).Selected = True
                                                        End If

                                                    End If
                                                Else

                                                    If MessageBox.Show(ChangeMessages("SureDeleteItem") & dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName") & " ? ", ChangeMessages("Message"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
                                                        If e.ColumnIndex = 0 And e.RowIndex <> -1 And nR_ID <> -1 Then
                                                            POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, Date.Now, 0, 0)
                                                        End If
                                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Delete()

                                                        If nformationOFOrdersGV.Rows.Count > 0 Then
                                                            If e.RowIndex <> 0 Then
                                                                SelectedRowIndex = e.RowIndex - 1
                                                                sItemName = dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString

                                                            Else
                                                                SelectedRowIndex = 0
                                                                ' As in the other localized branch, removing the
                                                                ' first row clears sItemName.
                                                                sItemName = ""
                                                            End If
                                                            nformationOFOrdersGV.Rows(SelectedRowIndex).Selected = True
                                                        End If

                                                    End If
                                                End If
                                            Else
                                                ' Combo lines again go to DeleteItemOfCombo once the
                                                ' password matches.
                                                DeleteItemOfCombo(e.RowIndex)
                                            End If
                                        Else
                                            ' An empty entry, such as a cancelled dialog or a
                                            ' failed read, does nothing. A wrong entry plays
                                            ' IncorrectPassword.wav, beeps three times and shows
                                            ' an error message.
                                            If pwd <> "" Then
                                                PlayAudioMethod("IncorrectPassword.wav")
                                                Console.Beep()
                                                Console.Beep()
                                                Console.Beep()
                                                Dim frmmsg As New frm_Msg(SharedFunction.ChangeMessages("Incorrectpasswordpleasetryagain"), False, 0)
                                                frmmsg.ShowDialog()

                                            End If
                                        End If
                                    End Using
                                End If
                            ElseIf dtsAllTable.Tables(0).Rows(e.RowIndex).Item("NumberOfPrint") >= 0 Then
                                ' Lines already sent for printing need a password. It is accepted
                                ' if it matches either DeleteHoldPassword or
                                ' DeleteHoldPasswordOfUser.
                                Using frm As New frm_Password(False)
                                    frm.ShowDialog()

                                    ' This read is not wrapped in its own Try, so any exception
                                    ' goes to the outer Catch and its warning message.
                                    Dim pwd As String = frm.returnVlue.ToString

                                    If pwd.Contains(vbNewLine) Then
                                        pwd = pwd.Replace(vbCr, "").Replace(vbLf, "")
                                    End If
                                    If pwd = DeleteHoldPassword Or pwd = DeleteHoldPasswordOfUser Then

                                        ' Cancelling the confirmation leaves the whole handler,
                                        ' which skips the final totals refresh and the barcode
                                        ' focus.
                                        If MessageBox.Show(SharedFunction.ChangeMessages("Areyousuretowenttodeletethe") & dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName") & SharedFunction.ChangeMessages("fromthehold"), SharedFunction.ChangeMessages("Massage"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then 'Questionable


                                        Else
                                            Exit Sub
                                        End If

                                        ' As elsewhere, the removal is recorded only for a saved
                                        ' order.
                                        If e.ColumnIndex = 0 And e.RowIndex <> -1 And nR_ID <> -1 Then
                                            'هنا من المفروض نستخدم اسماء الاعمده 
                                            POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, Date.Now, 0, 0)
                                        End If

                                        ' The printed line is kept in the order. Its Quantity,
                                        ' ServicesV, TaxV and DiscountV are set to zero, so it
                                        ' stays listed but adds nothing to the totals.
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") = 0
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = 0
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = 0
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("DiscountV") = 0
                                        Dim oInvoice As New Invoice
                                        ' If it was the only line, the whole hold is closed. The
                                        ' table record and the temporary orders for nR_ID are
                                        ' removed first, then the report is printed.
                                        If dtsAllTable.Tables(0).Rows.Count = 1 Then
                                            oInvoice.DeleteTable(HoldNumber, LocalBranchNo, CompID, False)
                                            oInvoice.DeleteTempTableOrders(nR_ID)
                                            ' Comparing LetterInTheHold with this literal chooses
                                            ' the maintenance print, which also passes WaterID,
                                            ' TabelSetNo, the company and the branch. The customer
                                            ' name is passed only when the selected customer value
                                            ' is above 1; otherwise it is an empty string.
                                            If LetterInTheHold = "صيانة" Then
                                                POSBuissnes.PrintCrystalReport.PrintHoldMaintenanceCrystalReport(dtsAllTable.Tables(0), HoldNumber, CType(IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), String), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold, WaterID, TabelSetNo, CompID, LocalBranchNo)
                                            Else
                                                POSBuissnes.PrintCrystalReport.PrintHoldCrystalReport(dtsAllTable.Tables(0), HoldNumber, CType(IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), String), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold)
                                            End If

                                            ' The report is printed from dtsAllTable.Tables(0)
                                            ' before the rows are cleared, and GetMaxOrderNo reads
                                            ' nR_ID before it is reset to -1. Reversing these
                                            ' steps would print an empty order.
                                            dtsAllTable.Tables(0).Rows.Clear()
                                            nR_ID = -1
                                            ' The hold table record is updated only when
                                            ' TypeOfSystemIsRestaurant equals WithOutTimeCounter.
                                            ' It gets status False, visitor -1 and the current
                                            ' user.
                                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                                                oHold_Table.hHold_Number = HoldNumber
                                                oHold_Table.hHold_Status = False
                                                oHold_Table.hVisitorNo = -1
                                                oHold_Table.UserID = My.Settings.UserId
                                                oHold_Table.Update_Status_HoldTable(CompID, LocalBranchNo, BlackStart)
                                            End If
                                        End If

                                        ' The success message is shown whether or not the hold was
                                        ' closed.
                                        Dim frmmsg As New frm_Msg(SharedFunction.ChangeMessages("QuantityDeletedSuccessfully"), False, 0)
                                        frmmsg.ShowDialog()
                                    Else
                                        ' A wrong password plays the sound, beeps three times and
                                        ' shows the message; the line is left unchanged.
                                        PlayAudioMethod("IncorrectPassword.wav")
                                        Console.Beep()
                                        Console.Beep()
                                        Console.Beep()
                                        Dim frmmsg As New frm_Msg(SharedFunction.ChangeMessages("IncorrectPassword"), False, 0)
                                        frmmsg.ShowDialog()
                                    End If
                                    frm.Dispose()

                                End Using
                            End If
                        End If
                    End If 'End Else Deleting Items

                End If
            End If


            ' Column 22 re-enters the line quantity.
            If e.ColumnIndex = 22 AndAlso e.RowIndex <> -1 Then
                ' When PwdChangeQty is set, a mismatched password leaves the handler silently,
                ' before any keypad appears, and skips the final refresh.
                If PwdChangeQty <> "" Then
                    Using frm As New frm_Password(False)
                        frm.ShowDialog()

                        Dim pwd As String
                        pwd = frm.returnVlue.ToString
                        If pwd.Contains(vbNewLine) Then
                            pwd = pwd.Replace(vbCr, "").Replace(vbLf, "")
                        End If
                        If PwdChangeQty <> pwd Then
                            Exit Sub
                        End If
                    End Using

                End If

                ' The keypad limit is raised before either keypad dialog is opened.
                nMaximumAmountForKeypad = 99999
                If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") = False Then

                    ' Lines with Price_Type 5 cannot have their quantity changed. Combo lines take
                    ' the ElseIf branch further down.
                    If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Price_Type") <> 5 Then
                        Dim frm1 As New frm_Keypad(5)
                        ' Only an OK result continues. Q_Value is a String, so the later numeric
                        ' tests and arithmetic convert it implicitly.
                        If frm1.ShowDialog = DialogResult.OK Then
                            Dim Q_Value As String
                            If frm1.returnVlue.ToString Is Nothing Then
                                Q_Value = 0
                            Else
                                Q_Value = frm1.returnVlue.ToString
                            End If

                            ' A zero or negative entry changes nothing.
                            If Q_Value > 0 Then

                                ' Lowering the quantity on a saved order is recorded with both the
                                ' old Col_Qty and the new value. Raising it is not recorded.
                                If e.ColumnIndex = 22 And e.RowIndex <> -1 And nR_ID <> -1 And nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Qty").Value > Q_Value Then
                                    POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, DateTime.Now, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Qty").Value, Q_Value)
                                End If
                                If AllowIncreaseQty = False Then
                                    ' While AllowIncreaseQty is False, the new quantity may not
                                    ' exceed QtyInHold. For example, QtyInHold 3 with an entry of
                                    ' 5 shows the message below and changes nothing.
                                    If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("QtyInHold") >= Q_Value Then

                                        Dim Pr_ExtraPrice As Double = 0
                                        ' These locals split the quantity into units charged at
                                        ' the offer rate and units charged at the normal rate. All
                                        ' four start at zero for each click.
                                        Dim Pr_PreTaxPrice As Double = 0
                                        ' سيق عملية  مقايضة ارجاع تحرج من المنطق وتطلب الكمية الاكبر من الرقم ووضعها فارغه
                                        Dim Re_OfferQty As Integer
                                        Dim Re_Offerexpect As Integer
                                        Dim dtItemOffer As New DataTable
                                        Try
                                            ' A lookup failure leaves dtItemOffer empty, so the
                                            ' code falls to the general sale-offer branch.
                                            dtItemOffer = POSBuissnes.Offer.SelectOfferForItemNew(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode").ToString, CompID, LocalBranchNo)
                                        Catch ex As Exception

                                        End Try
                                        If dtItemOffer.Rows.Count > 0 Then
                                            ' An item offer applies only when ChoseItems reads
                                            ' "True" as text.
                                            If dtItemOffer.Rows(0).Item("ChoseItems").ToString = "True" Then
                                                ' An offer quantity of 1 just replaces the unit
                                                ' price: ProductPrice becomes OfferPrice, and the
                                                ' row will record offer quantity 1.
                                                If dtItemOffer.Rows(0).Item("OfferQty").ToString = 1 Then
                                                    ProductPrice = dtItemOffer.Rows(0).Item("OfferPrice")
                                                    prvOfferQty = 1
                                                    prvOfferPrice = dtItemOffer.Rows(0).Item("OfferPrice")
                                                ElseIf dtItemOffer.Rows(0).Item("OfferQty").ToString <= Q_Value Then
                                                    ' The quantity is split into whole offer bundles
                                                    ' plus a remainder. For example, an entry of 7 with
                                                    ' OfferQty 3 gives Re_OfferQty = (7 \ 3) × 3 = 6 and
                                                    ' Re_Offerexpect = 1.
                                                    Re_OfferQty = (Q_Value \ dtItemOffer.Rows(0).Item("OfferQty").ToString) * dtItemOffer.Rows(0).Item("OfferQty").ToString
                                                    Re_Offerexpect = Q_Value - Re_OfferQty
                                                    Dim dt_offer As DataTable
                                                    If Re_OfferQty > 0 Then
                                                        ' The per-unit offer price is OfferPrice / OfferQty.
                                                        ' It is divided by (Tax + 1) except when
                                                        ' CompanyIncludeTax is true and SalePriceType is not
                                                        ' 1. For example, 30 / 3 = 10 becomes about 8.696 at
                                                        ' a Tax of 0.15.
                                                        If CompanyIncludeTax Then
                                                            If SalePriceType = 1 Then
                                                                Pr_PreTaxPrice = (dtItemOffer.Rows(0).Item("OfferPrice") / dtItemOffer.Rows(0).Item("OfferQty")) / (dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax").ToString + 1)
                                                            Else
                                                                Pr_PreTaxPrice = dtItemOffer.Rows(0).Item("OfferPrice") / dtItemOffer.Rows(0).Item("OfferQty")
                                                            End If
                                                        Else
                                                            Pr_PreTaxPrice = (dtItemOffer.Rows(0).Item("OfferPrice") / dtItemOffer.Rows(0).Item("OfferQty")) / (dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax").ToString + 1)
                                                        End If


                                                    End If
                                                    ' Units left over after the full bundles are charged
                                                    ' at the product's own P_Price1.
                                                    If Re_Offerexpect > 0 Then
                                                        dt_offer = Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode").ToString, CompID, LocalBranchNo).Tables(0)
                                                        Pr_ExtraPrice = dt_offer.Rows(0).Item("P_Price1").ToString
                                                    End If
                                                    ' The offer quantity and price are kept in fields
                                                    ' and written to the row's OfferQty and OfferPrice
                                                    ' further down.
                                                    prvOfferQty = dtItemOffer.Rows(0).Item("OfferQty").ToString
                                                    prvOfferPrice = dtItemOffer.Rows(0).Item("OfferPrice")
                                                Else
                                                    ' Otherwise the whole entered quantity is charged at
                                                    ' the row's SalePrice.
                                                    Pr_PreTaxPrice = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice")
                                                    Re_OfferQty = Q_Value
                                                End If
                                            End If
                                        Else
                                            Try
                                                ' With no item offer, a general active sale offer is
                                                ' checked. A failure leaves dtItemOffer empty.
                                                dtItemOffer = POSBuissnes.Offer.SelectActiveSaleOffer(CompID, LocalBranchNo)
                                            Catch ex As Exception

                                            End Try
                                            If dtItemOffer.Rows.Count > 0 Then
                                                ' An active sale offer sets TypePrice to 2 and
                                                ' records P_Price2, looked up with nButtonGroupID,
                                                ' as the offer price. ProductPrice is not changed in
                                                ' this branch.
                                                TypePrice = 2
                                                prvOfferQty = 1
                                                Dim dt_OfferPrice As DataTable
                                                dt_OfferPrice = oReset.dtGetItemsInformation(nButtonGroupID, dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode").ToString, CompID, LocalBranchNo)
                                                prvOfferPrice = dt_OfferPrice.Rows(0).Item("P_Price2")
                                            Else
                                                ' Without any offer, the row's SalePrice is the unit
                                                ' price and the offer fields are zeroed.
                                                ProductPrice = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice")
                                                prvOfferQty = 0
                                                prvOfferPrice = 0

                                            End If
                                        End If
                                        DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Discount")

                                        ' The service rate is taken from the row only for a saved
                                        ' order (nR_ID <> -1); otherwise it is 0.
                                        If nR_ID <> -1 Then
                                            ServicePerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Services")
                                        Else
                                            ServicePerc = 0
                                        End If

                                        TaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax")
                                        ' The new quantity is stored before the totals are worked
                                        ' out from it.
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") = Q_Value
                                        ' If no offer price was set, the shared ProductPrice
                                        ' applies to the full quantity.
                                        If Pr_PreTaxPrice = 0 And Pr_ExtraPrice = 0 Then
                                            Pr_PreTaxPrice = ProductPrice
                                            Re_OfferQty = Q_Value
                                        End If
                                        If IsReplacePrice = True Then
                                            ' When IsReplacePrice is set, the total is the base
                                            ' amount minus DiscounValue plus ServiceValue, taken
                                            ' once, and no tax is added.
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = (Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect) - DiscounValue + ServiceValue
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = ProductPrice
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = 0
                                        Else
                                            ' This expression reduces to B × (1 + Tax − Discount +
                                            ' Services), where B = Pr_PreTaxPrice × Re_OfferQty +
                                            ' Pr_ExtraPrice × Re_Offerexpect. With the split
                                            ' above, B = 6 × 8.696 + 1 × 12 = 64.18, and a Tax of
                                            ' 0.15 with no discount or service gives about 73.80.
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = (Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect) + ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect)) * (TaxPerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) - ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect)) * (DiscounPerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) + ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) * (ServicePerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))
                                            ' The tax amount is the shared per-unit TaxValue times
                                            ' the quantity, and only when the rate is positive.
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = ProductPrice * (1 + TaxPerc)
                                            If TaxPerc > 0 Then
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = TaxValue * Q_Value
                                            Else
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = 0
                                            End If
                                        End If
                                        ' The shared rate fields are refreshed from the row after
                                        ' the total has been written.
                                        dTaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax")

                                        DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Discount")


                                        ' The discount and service amounts are per-unit shared
                                        ' values multiplied by the new quantity. The service
                                        ' amount is always 0 for an unsaved order.
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("DiscountV") = Q_Value * DiscounValue

                                        If nR_ID <> -1 Then
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = Q_Value * ServiceValue
                                        Else
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = 0
                                        End If
                                        ' The stored amount for the selected line becomes
                                        ' ProductPrice × new quantity.
                                        dMaxDiscountForSelectedItem = (ProductPrice) * Q_Value

                                        ' The offer used, or 0 and 0 when there is none, is
                                        ' recorded on the row.
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("OfferQty") = prvOfferQty
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("OfferPrice") = prvOfferPrice
                                    Else
                                        ' The shared message explains that the entry is larger
                                        ' than the quantity held.
                                        Dim frmmsg As New frm_Msg(ChangeMessages("Returnquantitylargestofthequantitysold"), False, 0)
                                        frmmsg.ShowDialog()
                                    End If 'Q_Value=>dt_QtySold.Rows(0).Item("qty")
                                Else
                                    ' When quantity increases are allowed there is no QtyInHold
                                    ' limit. Pricing follows the same offer rules, followed by the
                                    ' loyalty-point check.
                                    Dim Pr_ExtraPrice As Double = 0
                                    Dim Pr_PreTaxPrice As Double = 0
                                    Dim Re_OfferQty As Integer
                                    Dim Re_Offerexpect As Integer

                                    Dim dtItemOffer As New DataTable
                                    Try
                                        dtItemOffer = POSBuissnes.Offer.SelectOfferForItemNew(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode").ToString, CompID, LocalBranchNo)
                                    Catch ex As Exception

                                    End Try
                                    If dtItemOffer.Rows.Count > 0 Then
                                        If dtItemOffer.Rows(0).Item("ChoseItems").ToString = "True" Then
                                            If dtItemOffer.Rows(0).Item("OfferQty").ToString = 1 Then
                                                ProductPrice = dtItemOffer.Rows(0).Item("OfferPrice")
                                                prvOfferQty = 1
                                                prvOfferPrice = dtItemOffer.Rows(0).Item("OfferPrice")
                                            ElseIf dtItemOffer.Rows(0).Item("OfferQty").ToString <= Q_Value Then

                                                Re_OfferQty = (Q_Value \ dtItemOffer.Rows(0).Item("OfferQty").ToString) * dtItemOffer.Rows(0).Item("OfferQty").ToString
                                                Re_Offerexpect = Q_Value - Re_OfferQty
                                                Dim dt_offer As DataTable
                                                If Re_OfferQty > 0 Then
                                                    If CompanyIncludeTax Then
                                                        If SalePriceType = 1 Then
                                                            Pr_PreTaxPrice = (dtItemOffer.Rows(0).Item("OfferPrice") / dtItemOffer.Rows(0).Item("OfferQty")) / (dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax").ToString + 1)
                                                        Else
                                                            Pr_PreTaxPrice = dtItemOffer.Rows(0).Item("OfferPrice") / dtItemOffer.Rows(0).Item("OfferQty")
                                                        End If
                                                    Else
                                                        Pr_PreTaxPrice = (dtItemOffer.Rows(0).Item("OfferPrice") / dtItemOffer.Rows(0).Item("OfferQty")) / (dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax").ToString + 1)
                                                    End If

                                                End If
                                                If Re_Offerexpect > 0 Then
                                                    dt_offer = Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode").ToString, CompID, LocalBranchNo).Tables(0)
                                                    Pr_ExtraPrice = dt_offer.Rows(0).Item("P_Price1").ToString
                                                End If
                                                prvOfferQty = dtItemOffer.Rows(0).Item("OfferQty").ToString
                                                prvOfferPrice = dtItemOffer.Rows(0).Item("OfferPrice")
                                                ' Unlike the limited path, after an offer split
                                                ' ProductPrice is reset to the row's SalePrice. That
                                                ' value feeds UnitPriceWithTDS and the stored
                                                ' amount.
                                                ProductPrice = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice")
                                            Else
                                                ProductPrice = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice")
                                                Re_OfferQty = Q_Value
                                                ' When the offer is not reached, prvOfferQty still
                                                ' takes OfferQty, and prvOfferPrice keeps whatever
                                                ' value it held before.
                                                prvOfferQty = dtItemOffer.Rows(0).Item("OfferQty").ToString
                                            End If
                                        End If
                                    Else
                                        Try
                                            dtItemOffer = POSBuissnes.Offer.SelectActiveSaleOffer(CompID, LocalBranchNo)
                                        Catch ex As Exception

                                        End Try
                                        If dtItemOffer.Rows.Count > 0 Then
                                            TypePrice = 2
                                            prvOfferQty = 1
                                            Dim dt_OfferPrice As DataTable
                                            dt_OfferPrice = oReset.dtGetItemsInformation(nButtonGroupID, dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode").ToString, CompID, LocalBranchNo)
                                            prvOfferPrice = dt_OfferPrice.Rows(0).Item("P_Price2")
                                        Else
                                            ProductPrice = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice")
                                            prvOfferQty = 0
                                            prvOfferPrice = 0

                                        End If
                                    End If
                                    ' Rates are read from the row exactly as in the limited path.
                                    DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Discount")

                                    If nR_ID <> -1 Then
                                        ServicePerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Services")
                                    Else
                                        ServicePerc = 0
                                    End If

                                    TaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax")
                                    ' The entered quantity is stored before the point check, which
                                    ' may lower it.
                                    dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") = Q_Value
                                    '------------------------------------------------
                                    Dim TaxUpQtyEq0 As Boolean = False
                                    ' A local flag records whether a free row was inserted. If it
                                    ' was, every later write must address the row one position
                                    ' down.
                                    If Q_Value > 0 Then
                                        Dim PointValOld As Double = 0
                                        PointCounter = 0
                                        ' The point tally starts again from
                                        ' CustCountOfPointsDeleteAll on every quantity change.
                                        PointCounter = PointCounter + CustCountOfPointsDeleteAll

                                        'to check count of Point
                                        If arrSetting(137) = True Then
                                            ' Points are counted only when arrSetting(137) is True
                                            ' and arrSetting(221) is set, and only for a selected
                                            ' customer whose value is not 1.
                                            If arrSetting(221) Then

                                                If cmdCustumerName.SelectedValue <> 1 Then

                                                    ' Each grid line's product is fetched, and only
                                                    ' lines whose product has positive P_Points count. A
                                                    ' line already awarded, marked by " (FREE) " in its
                                                    ' name, takes away arrSetting(207). Any other line
                                                    ' adds its Col_Qty.
                                                    For i As Integer = 0 To nformationOFOrdersGV.Rows.Count - 1
                                                        Dim ProdDT As DataTable
                                                        ProdDT = POSBuissnes.Product.GetProductInformations_ByID(nformationOFOrdersGV.Rows(i).Cells("Barcodee").Value, CompID, LocalBranchNo).Tables(0)
                                                        If ProdDT.Rows(0).Item("P_Points") > 0 Then
                                                            If nformationOFOrdersGV.Rows(i).Cells("Col_Column1").Value.ToString.Contains(" (FREE) ") Then
                                                                PointCounter -= CInt(arrSetting(207))
                                                            Else
                                                                PointCounter += nformationOFOrdersGV.Rows(i).Cells("Col_Qty").Value
                                                            End If
                                                        End If
                                                    Next
                                                    ' The award fires only when the tally exceeds
                                                    ' arrSetting(207). For example, a tally of 6 against
                                                    ' a setting of 5 awards one.
                                                    If PointCounter > 0 Then
                                                        If PointCounter > CInt(arrSetting(207)) Then
                                                            ' II is a field that this handler does not reset.
                                                            ' Each award increases it, and the entered quantity
                                                            ' is reduced by the running II.
                                                            II += 1

                                                            ' Continuing the example, with II going from 0 to 1,
                                                            ' an entry of 6 becomes 5. Both the offer-rate count
                                                            ' and the table row follow the reduced quantity.
                                                            Q_Value -= II
                                                            Re_OfferQty = Q_Value

                                                            ' The table row and the grid cells are updated
                                                            ' together, with the total recomputed as quantity ×
                                                            ' UnitPriceWithTDS.
                                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") = Q_Value
                                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = Q_Value * dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS")
                                                            nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Qty").Value = Q_Value
                                                            nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column4").Value = Q_Value * dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS")

                                                            ' The free line is a new row that copies the
                                                            ' identifiers and settings of the clicked line from
                                                            ' its grid cells.
                                                            Dim NewRwo = dtsAllTable.Tables(0).NewRow

                                                            ' The name is the current line name plus " (FREE) "
                                                            ' and the award number. The tally loop above
                                                            ' recognizes awarded lines by this text.
                                                            NewRwo("ItemName") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value & " (FREE) " & II
                                                            NewRwo("Tax") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("TaxGV").Value
                                                            NewRwo("Services") = 0
                                                            NewRwo("Discount") = 0
                                                            NewRwo("DiscountV") = 0
                                                            ' Tax, unit price, sale price and total are all set
                                                            ' to 0.0001, with a quantity of 1.
                                                            NewRwo("TaxV") = 0.0001
                                                            NewRwo("ServicesV") = 0
                                                            NewRwo("P_ID") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value
                                                            NewRwo("G_ID") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("G_IDGV").Value
                                                            NewRwo("Unit_No") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("Unit_NoGV").Value
                                                            NewRwo("Price_Type") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("Price_TypeGV").Value
                                                            NewRwo("P_Cost") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("P_CostGV").Value

                                                            NewRwo("UnitPriceWithTDS") = 0.0001
                                                            NewRwo("Quantity") = 1
                                                            NewRwo("SalePrice") = 0.0001
                                                            ' This position is temporary; the renumbering at the
                                                            ' end of the handler sets every IndexRow to 1..n.
                                                            NewRwo("IndexRow") = nformationOFOrdersGV.Rows.Count + 1
                                                            NewRwo("Barcode") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value
                                                            NewRwo("TotalPrice") = 0.0001
                                                            NewRwo("OldHoldNumber") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("OldHoldNumberGV").Value

                                                            NewRwo("NumberOfPrint") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("NumberOfPrintGV").Value
                                                            NewRwo("QtyInHold") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("QtyInHoldGV").Value


                                                            NewRwo("ComboQty") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("ComboQty").Value

                                                            NewRwo("isFamilyCombo") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("isFamilyCombo").Value
                                                            NewRwo("IsReplP1P2") = nformationOFOrdersGV.Rows(e.RowIndex).Cells("IsReplP1P2").Value
                                                            NewRwo("OfferQty") = 0
                                                            NewRwo("OfferPrice") = 0
                                                            ' The 0.0001 sale price is compared with P_Cost, and
                                                            ' the below-cost message is shown whenever the cost
                                                            ' is higher.
                                                            If NewRwo("SalePrice") < NewRwo("P_Cost") Then
                                                                Dim frmmsg2 As New frm_Msg(ChangeMessages("SalePriceLowerThanCost"), False, 0)
                                                                frmmsg2.ShowDialog()
                                                                frmmsg2.Dispose()
                                                            End If
                                                            Try
                                                                ' The free row goes in at position 0. An insert
                                                                ' failure is ignored.
                                                                dtsAllTable.Tables(0).Rows.InsertAt(NewRwo, 0)
                                                            Catch ex As Exception
                                                            End Try
                                                            ' Rebinding the grid makes the inserted row appear.
                                                            nformationOFOrdersGV.DataSource = dtsAllTable.Tables(0)
                                                            TaxUpQtyEq0 = True
                                                            ' Continuing the example, with a tally of 6, a
                                                            ' setting of 5 and II of 1, the remaining count is 6
                                                            ' − 5 − 1 = 0.
                                                            ParamCounterOfQty = PointCounter - CInt(arrSetting(207)) - II

                                                            ' The order information form is shown with its paid
                                                            ' image turned on, and the tally is cleared.
                                                            ofrm_OrderInformation.IsVisible = True
                                                            ofrm_OrderInformation.setimagePayed(True)
                                                            PointCounter = 0

                                                        Else
                                                            ' Below the threshold, the count is passed on only
                                                            ' when a point card number is present.
                                                            If nPointCardNumber <> "" Then
                                                                ParamCounterOfQty = PointCounter
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If

                                    ' Inserting the free row at position 0 moved the clicked line
                                    ' down by one, so every write in this branch uses e.RowIndex +
                                    ' 1.
                                    If TaxUpQtyEq0 Then
                                        If Pr_PreTaxPrice = 0 And Pr_ExtraPrice = 0 Then
                                            If IsReplacePrice Then
                                                ' Without an offer price, the per-unit price is
                                                ' ProductPrice − DiscounValue + ServiceValue, plus
                                                ' TaxValue when IsReplacePrice is off. For example,
                                                ' 10 + 1.5 at a quantity of 5 gives a total of 57.5
                                                ' and TaxV 7.5.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("TotalPrice") = (Q_Value * (ProductPrice - DiscounValue + ServiceValue))
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue)
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("TaxV") = (Q_Value * TaxValue)

                                            Else
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("TotalPrice") = (Q_Value * (ProductPrice + TaxValue - DiscounValue + ServiceValue))
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("UnitPriceWithTDS") = (ProductPrice + TaxValue - DiscounValue + ServiceValue)
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("TaxV") = (Q_Value * TaxValue)
                                            End If
                                        Else
                                            If IsReplacePrice Then
                                                ' With an offer split, the same base amount B is
                                                ' used as on the limited path.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("TotalPrice") = (Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect) - DiscounValue + ServiceValue
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("UnitPriceWithTDS") = ProductPrice
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("TaxV") = 0
                                            Else
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("TotalPrice") = (Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect) + ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect)) * (TaxPerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) - ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect)) * (DiscounPerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) + ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) * (ServicePerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("UnitPriceWithTDS") = ProductPrice * (1 + TaxPerc)
                                                ' TaxV is B × Tax. For example, B of 64.18 at 0.15
                                                ' gives about 9.63.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("TaxV") = ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect)) * (1 + TaxPerc) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))

                                            End If
                                        End If

                                        ' The rate fields are refreshed from the shifted row, and
                                        ' the discount and service amounts are written to it.
                                        dTaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("Tax")

                                        DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("Discount")

                                        dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("DiscountV") = Q_Value * DiscounValue
                                        If nR_ID <> -1 Then
                                            dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("ServicesV") = Q_Value * ServiceValue
                                        Else
                                            dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("ServicesV") = 0
                                        End If

                                        ' The stored amount uses the quantity after any point
                                        ' reduction.
                                        dMaxDiscountForSelectedItem = (ProductPrice) * Q_Value

                                        dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("OfferQty") = prvOfferQty
                                        dtsAllTable.Tables(0).Rows(e.RowIndex + 1).Item("OfferPrice") = prvOfferPrice
                                        ' The local flag is cleared once the shifted row has been
                                        ' priced.
                                        TaxUpQtyEq0 = False
                                    Else
                                        ' No free row was inserted, so the clicked row is written
                                        ' in place.
                                        If Pr_PreTaxPrice = 0 And Pr_ExtraPrice = 0 Then
                                            If IsReplacePrice Then
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = (Q_Value * (ProductPrice - DiscounValue + ServiceValue))
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue)
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = (Q_Value * TaxValue)
                                            Else
                                                ' ProductPrice + TaxValue is rounded to 3 decimals
                                                ' before it is multiplied. For example, 10.12345 +
                                                ' 1.51852 = 11.64197 becomes 11.642, and at a
                                                ' quantity of 2 the total is 23.284 when there is no
                                                ' discount or service.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = (Q_Value * (Math.Round(ProductPrice + TaxValue, 3) - DiscounValue + ServiceValue))
                                                ' The unit price rounds the price and the tax
                                                ' separately, so it can differ in the last digit
                                                ' from the per-unit figure used in the total.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = Math.Round(ProductPrice, 3) + Math.Round(TaxValue, 3) - DiscounValue + ServiceValue
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = (Q_Value * TaxValue)
                                            End If
                                        Else
                                            If IsReplacePrice Then
                                                ' The offer-split pricing is the same as on the
                                                ' limited path.
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = (Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect) - DiscounValue + ServiceValue
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = ProductPrice
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = 0
                                            Else
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = (Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect) + ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect)) * (TaxPerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) - ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect)) * (DiscounPerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) + ((((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))) * (ServicePerc + 1)) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = ProductPrice * (1 + TaxPerc)
                                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect)) * (1 + TaxPerc) - ((Pr_PreTaxPrice * Re_OfferQty) + (Pr_ExtraPrice * Re_Offerexpect))

                                            End If
                                        End If
                                        dTaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax")

                                        DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Discount")


                                        ' The discount and service amounts follow the final
                                        ' quantity. The service amount is zero for an unsaved
                                        ' order.
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("DiscountV") = Q_Value * DiscounValue

                                        If nR_ID <> -1 Then
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = Q_Value * ServiceValue
                                        Else
                                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = 0
                                        End If


                                        dMaxDiscountForSelectedItem = (ProductPrice) * Q_Value

                                        ' The offer used is stored on the row for later use.
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("OfferQty") = prvOfferQty
                                        dtsAllTable.Tables(0).Rows(e.RowIndex).Item("OfferPrice") = prvOfferPrice
                                    End If
                                End If
                            End If

                            Try
                                Dim dtProduct2 As DataTable
                                ' After any quantity change, stock for this barcode is checked.
                                ' CheckLessLimitOfRequest receives the current quantity minus the
                                ' line's quantity (for example 20 − 5 = 15), the minimum quantity
                                ' and P_ADesc. Any error is ignored.
                                dtProduct2 = Rest.dtGetItemByBarcodeForReader(dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Barcode").ToString, False, CompID, LocalBranchNo)
                                CheckLessLimitOfRequest(dtProduct2(0)("P_Current_Qnty") - dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity"), dtProduct2(0)("P_Min_Qnty"), dtProduct2(0)("P_ADesc"))
                            Catch ex As Exception
                            End Try
                        End If
                    End If 'End Check for If Price type=5
                ElseIf dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ItemName").ToString.StartsWith("*C") = True Then 'If the item Name is Combo
                    ' For combo lines, the flag turns on if any order line has Price_Type 1. The
                    ' backward scan stops at the first match.
                    bAllowSetMinimumAmountForKeypad = False
                    For i As Integer = dtsAllTable.Tables(0).Rows.Count - 1 To 0 Step -1
                        If dtsAllTable.Tables(0).Rows(i).Item("Price_Type") = 1 Then
                            bAllowSetMinimumAmountForKeypad = True
                            Exit For
                        End If
                    Next

                    ' This call runs before the keypad opens. The combo count it works with,
                    ' nAmountOfComboOntable, is compared with the entry below.
                    FoundTheMinimumAmountOfChangeQuantityOfCombo()
                    Using frm1 As New frm_Keypad(-1)
                        ' The result of the keypad dialog is not checked; the returned value is
                        ' used directly.
                        frm1.ShowDialog()

                        Dim Q_Value As String = frm1.returnVlue.ToString
                        If Q_Value > 0 Then

                            Q_Value = Q_Value
                            ' Lowering a combo's quantity is recorded when HoldNumber is not -1,
                            ' which differs from the nR_ID test used for normal lines.
                            If e.ColumnIndex = 22 And e.RowIndex <> -1 And HoldNumber <> -1 And nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Qty").Value > Q_Value Then
                                POSBuissnes.DeleteHoldItem.AddDeleteItemHold(HoldNumber, POSBuissnes.User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0).Item(1).ToString, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Barcodee").Value, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Column1").Value, DateTime.Now, nformationOFOrdersGV.Rows(e.RowIndex).Cells("Col_Qty").Value, Q_Value)
                            End If
                            ' To raise the count, a Button named "btn" plus the combo name without
                            ' "*C" is built, for example "btnFamily" from "*CFamily_2".
                            ' DynamicAddItemsOfCombo_Click is called once per missing unit; going
                            ' from 1 to 4 calls it 3 times.
                            If nAmountOfComboOntable < Q_Value Then
                                Dim ButtonOfCombo As New Button
                                ' The name is read through SelectedRowIndex, which was set to the
                                ' clicked row earlier in this handler.
                                ButtonOfCombo.Name = "btn" & dtsAllTable.Tables(0).Rows(SelectedRowIndex).Item("ItemName").ToString.Split("_")(0).Replace("*C", "")

                                For i As Double = 1 To (Q_Value - nAmountOfComboOntable)
                                    DynamicAddItemsOfCombo_Click(ButtonOfCombo, e)
                                Next
                            Else
                                ' To lower the count, DeleteItemOfCombo runs once per surplus
                                ' unit. It stops early the first time it returns False.
                                For i As Double = 1 To (nAmountOfComboOntable - Q_Value)
                                    If DeleteItemOfCombo(e.RowIndex) = False Then
                                        Exit For
                                    End If
                                Next
                            End If

                        End If
                        frm1.Dispose()
                    End Using
                End If

            End If

            ' Columns 20 and 21 set a new unit price when EditSalePrice is on. Column 21 never
            ' reaches this point for offer lines, because the handler left earlier.
            If (e.ColumnIndex = 21 Or e.ColumnIndex = 20) AndAlso e.RowIndex <> -1 Then
                If EditSalePrice Then
                    ' A mismatched EditSalePricePass leaves the handler before any keypad appears.
                    If EditSalePricePass <> "" Then
                        Using frm As New frm_Password(False)
                            frm.ShowDialog()

                            Dim pwd As String
                            pwd = frm.returnVlue.ToString
                            If pwd.Contains(vbNewLine) Then
                                pwd = pwd.Replace(vbCr, "").Replace(vbLf, "")
                            End If
                            If EditSalePricePass <> pwd Then
                                Exit Sub
                            End If
                        End Using

                    End If
                    nMaximumAmountForKeypad = 99999
                    ' Lines with Price_Type 5 cannot have their price edited.
                    If dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Price_Type") <> 5 Then
                        Dim frm3 As New frm_Keypad(-1)
                        Using frm1 As New frm_Keypad(5)
                            frm1.ShowDialog()

                            Dim Q_Value As String = frm1.returnVlue.ToString

                            ' A zero or negative price entry changes nothing.
                            If Q_Value > 0 Then
                                ' The line's current quantity is kept and used for all the amounts
                                ' below.
                                ProductQuantity = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity")
                                DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Discount")

                                If nR_ID <> -1 Then
                                    ServicePerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Services")
                                Else
                                    ServicePerc = 0
                                End If
                                TaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax")
                                Dim TaxValTElseby As Double = 0
                                ' When PricesOfItemPreTax is 0, the entry is taken to include tax.
                                ' For example, 115 at a Tax of 0.15 splits into a tax of 15 and a
                                ' net price of 100. Otherwise the entry is the net price, and 100
                                ' gets 15 added as tax.
                                If PricesOfItemPreTax = 0 Then
                                    TaxValTElseby = Q_Value - (Q_Value / (TaxPerc + 1))
                                    Q_Value = Q_Value / (TaxPerc + 1)
                                Else

                                    TaxValTElseby = (Q_Value * (TaxPerc + 1)) - Q_Value
                                End If
                                ' SalePrice always stores the net figure after the split.
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice") = Q_Value

                                ' A price below P_Cost is still kept. The handler only shows a
                                ' message and plays mass.wav.
                                If Q_Value < dtsAllTable.Tables(0).Rows(e.RowIndex).Item("P_Cost") Then
                                    Dim frmmsg As New frm_Msg(ChangeMessages("SalePriceLowerThanCost"), False, 0)
                                    frmmsg.ShowDialog()
                                    frmmsg.Dispose()
                                    PlayAudioMethod("mass.wav")
                                End If
                                ' For example, a quantity of 2 at a net price of 100 with tax 15
                                ' and no discount or service gives a total of 230 and a unit price
                                ' of 115.
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = ProductQuantity * (Q_Value + TaxValTElseby - DiscounValue + ServiceValue)
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = (Q_Value + TaxValTElseby - DiscounValue + ServiceValue)
                                dTaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax")

                                DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Discount")


                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("DiscountV") = ProductQuantity * DiscounValue
                                ' TaxV is the per-unit tax from the split times the quantity.
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = (TaxValTElseby * ProductQuantity)
                                If nR_ID <> -1 Then
                                    dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = ProductQuantity * ServiceValue
                                Else
                                    dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = 0
                                End If


                                ' The stored amount becomes net price × quantity.
                                dMaxDiscountForSelectedItem = Q_Value * ProductQuantity

                            End If
                            frm1.Dispose()
                        End Using
                        frm3.Dispose()
                    End If 'End Check for If Price type=5
                End If 'End if  If EditSalePrice Then
            End If

            ' Column 23 sets the line total directly when ChangeTotal is on, and the quantity is
            ' derived from it.
            If e.ColumnIndex = 23 AndAlso e.RowIndex <> -1 Then
                If ChangeTotal = True Then
                    Dim frm3 As New frm_KeypadTotalPrice(-1)
                    Using frm2 As New frm_KeypadTotalPrice(5)
                        frm2.ShowDialog()
                        Dim Q_Value As String = frm2.returnVlue.ToString

                        ' Only a positive total is applied.
                        If Q_Value > 0 Then
                            ProductPrice = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("SalePrice")
                            DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Discount")

                            If nR_ID <> -1 Then
                                ServicePerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Services")
                            Else
                                ServicePerc = 0
                            End If
                            TaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax")

                            ' The quantity is total / (SalePrice + TaxValue), formatted to three
                            ' decimals. For example, 50 / (10 + 1.5) is stored as "4.348".
                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") = (CDbl(Q_Value) / (ProductPrice + TaxValue)).ToString("0.000")
                            If IsReplacePrice = True Then
                                ' The entered total is stored exactly as typed. When
                                ' IsReplacePrice is set, the unit price excludes TaxValue and TaxV
                                ' is 0.
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = Q_Value
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = (ProductPrice - DiscounValue + ServiceValue)
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = 0
                            Else
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TotalPrice") = Q_Value
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("UnitPriceWithTDS") = (ProductPrice + TaxValue - DiscounValue + ServiceValue)
                                ' Otherwise TaxV is the derived quantity times the per-unit
                                ' TaxValue.
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("TaxV") = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") * TaxValue

                            End If

                            dTaxPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Tax")

                            DiscounPerc = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Discount")


                            ' The discount, service and stored amounts are all computed from the
                            ' derived quantity, so they follow the rounded value.
                            dtsAllTable.Tables(0).Rows(e.RowIndex).Item("DiscountV") = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") * DiscounValue
                            If nR_ID <> -1 Then
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity") * ServiceValue
                            Else
                                dtsAllTable.Tables(0).Rows(e.RowIndex).Item("ServicesV") = 0
                            End If


                            dMaxDiscountForSelectedItem = ProductPrice * dtsAllTable.Tables(0).Rows(e.RowIndex).Item("Quantity")

                        End If
                        frm2.Dispose()
                    End Using
                End If

            End If
            ' With an empty grid, the summary labels, scale and customer selection are reset, and
            ' SelectedRowIndex is set to 1.
            If nformationOFOrdersGV.Rows.Count = 0 Then
                SelectedRowIndex = 1
                ' The English labels include MainCurrency. The other language uses bare zeros and
                ' its own total caption.
                If InterfaceLanguage = InterfaceEnglish Then
                    lblSubTotal.Text = "0.0 " & MainCurrency
                    lblDISCUNTTOTAL.Text = "0.0 " & MainCurrency
                    lblSERVICETOTAL.Text = "0.0 " & MainCurrency
                    lblTAXTOTAL.Text = "0.0 "
                    btn_Total.Text = "TOTAL         00"
                Else
                    lblSubTotal.Text = " 0.0"
                    lblDISCUNTTOTAL.Text = " 0.0 "
                    lblSERVICETOTAL.Text = "0.0 "
                    lblTAXTOTAL.Text = "0.0 "
                    btn_Total.Text = "0.0         المجموع"
                End If
                ' The customer choice is re-enabled. The first customer is selected again unless
                ' CallCenter is set.
                cmdCustumerName.Enabled = True
                TxtScale.Text = "0.00"
                TxtScale.ForeColor = Color.Black
                ScaleWeight = 0
                If CallCenter Then

                Else
                    cmdCustumerName.SelectedIndex = 0
                End If
            Else
                ' With rows present, IndexRow is renumbered 1..n in table order, which also fixes
                ' the temporary index given to a free row.
                For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                    dtsAllTable.Tables(0).Rows(i).Item("IndexRow") = i + 1
                Next
            End If
        Catch ex As Exception
            ' Any exception in the main block shows one generic warning and nothing is rolled
            ' back, so earlier writes to the table stay in place.
            Dim frmmsg As New frm_Msg(ChangeMessages("WARNINGLastOperationFaildPleaseSendOperationCODE900toinfopellatocom"), False, 0)
            frmmsg.ShowDialog()

        End Try
        ' Totals are recalculated and the select-all box is hidden after every click that did not
        ' leave early.
        MoneyRequired()
        CB_SelectAll.Visible = False
        tbBarCode.Focus()
        ' When ParmaceStr is 1, a column 1 click copies the current row's P_IDGV into the barcode
        ' box.
        If ParmaceStr = 1 Then
            If e.ColumnIndex = 1 Then
                tbBarCode.Text = nformationOFOrdersGV.CurrentRow.Cells("P_IDGV").Value
            End If
        End If
    End Sub
End Class
