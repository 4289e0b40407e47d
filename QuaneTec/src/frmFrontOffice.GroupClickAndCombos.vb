' Handles the front office form's group and combo clicks: a group click rebuilds the item panel,
' the increase handler adds one to the quantity of the current order row, and selecting a combo
' row fills the item panel with buttons for that combo's alternative choices. All members work on
' the form's order table dtsAllTable.Tables(0) and the item panel itemOfGroupPNL, and most end by
' putting focus back on the barcode box. The combo helpers call through oReset, which
' DynamicButtonGroup_Click replaces with a new Rest. They leave their results in form fields:
' ComboNameForFlaver, SelectRowIsFamilyCombo and the keypad minimum and maximum.
Imports POSBuissnes
Imports WebEye.Controls.WinForms.WebCameraControl
Imports System.IO
Imports System.Drawing.Imaging
Imports Microsoft.Web.WebView2.WinForms
Imports Newtonsoft.Json
Imports APIProject
Imports System.IO.Compression
Imports System.Net.Http
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

#Region "Event"

#Region "DynamicButtonGroup_Click"
    Private Sub DynamicButtonGroup_Click(sender As Object, e As EventArgs)
        ' In auto repair mode a customer's car must be selected first; otherwise the click is
        ' ignored.
        If bSysIsAutoRepair = True Then
            If Me.CheckIfSelectCarOfCustomer() = False Then
                Return
            End If
        End If
        Dim oButton As New Button
        oButton = CType(sender, Button)
        ' The button's Name is the group id, stored on the form before the item panel is rebuilt
        ' below.
        Me.ButtonGroupID = oButton.Name
        Me.oReset = New POSBuissnes.Rest
        Dim dtResultVisible As DataTable
        dtResultVisible = Rest.IsVisibleInPurchases(ButtonGroupID, CompID, LocalBranchNo)
        ' Any returned row clears the flag; an empty result leaves it unchanged, so this handler
        ' never sets it back to True.
        If dtResultVisible.Rows.Count <> 0 Then
            variables.IsVisibleInPurchases = False
        End If
        oButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' The setting text is implicitly converted to the Integer ARGB overload of Color.FromArgb.
        oButton.BackColor = Color.FromArgb(arrSetting(67).ToString)
        nButtonItemID = 0
        Me.CreateItemOfGroupAndAddToPanel()
        ' Clears the combo name, so a later flavour choice is not tied to the previously selected
        ' combo.
        ComboNameForFlaver = ""
        tbBarCode.Focus()
    End Sub
#End Region
#Region "IncreaseTheQuantity_Click"
    Private Sub IncreaseTheQuantity_Click(sender As Object, e As EventArgs)

        ' Column 1 is the unit price, 2 the quantity and 3 the line total of row nRowCount.
        ' Example: quantity 2 at price 1.5 becomes 3 with total 4.5, and MoneyRequired then
        ' recomputes the amount due.
        If dtsAllTable.Tables(0).Rows.Count > 0 Then
            Dim nQyt As Integer
            ' The quantity is held as an Integer, so a fractional quantity is rounded before the
            ' increment.
            nQyt = dtsAllTable.Tables(0).Rows(nRowCount).Item(2)
            nQyt = nQyt + 1
            dtsAllTable.Tables(0).Rows(nRowCount).Item(2) = nQyt
            dtsAllTable.Tables(0).Rows(nRowCount).Item(3) = nQyt * dtsAllTable.Tables(0).Rows(nRowCount).Item(1)
            MoneyRequired()
        End If
        dtsAllTable.Tables(0).Dispose()
        tbBarCode.Focus()
    End Sub
#End Region

#End Region
#Region "Function"
#Region "GetAlternativesChoicesForSelectedCombo"


    Public Sub GetAlternativesChoicesForSelectedCombo(nRowIndex As Integer)
        ' The keypad maximum comes from the grid's current row, which is not necessarily
        ' nRowIndex.
        If dtsAllTable.Tables(0).Rows.Count >= 1 Then
            nMaximumAmountForKeypad = CDbl(dtsAllTable.Tables(0).Rows(nformationOFOrdersGV.CurrentRow.Index)("Quantity"))
        End If
        Dim G_ID, NameOfProduct As String
        Dim Price_Type As Integer
        Dim dtResult As New DataTable
        G_ID = dtsAllTable.Tables(0).Rows(nRowIndex)("G_ID")
        Price_Type = dtsAllTable.Tables(0).Rows(nRowIndex)("Price_Type")
        SelectRowIsFamilyCombo = dtsAllTable.Tables(0).Rows(nRowIndex)("isFamilyCombo")
        ' Item names look like "Name_Choice". The part before the first underscore is the combo
        ' name, used as the button text prefix and as ComboNameForFlaver.
        NameOfProduct = dtsAllTable.Tables(0).Rows(nRowIndex)("ItemName").ToString.Split("_")(0)
        ComboNameForFlaver = NameOfProduct
        dtResult = oReset.dtGetAlternativesChoicesForSelectedCombo(G_ID, CompID, LocalBranchNo)
        ' Cards are placed right to left, starting 97 px from the panel's right edge, with a 95 px
        ' step between columns and rows.
        Dim coordinateX As Integer = groupItemPNL.Size.Width - 97
        Dim coordinateY As Integer = 3
        Dim LineIndex As Integer = 0
        itemOfGroupPNL.Controls.Clear()
        Dim AllCardIndex As Integer = 0

        If dtResult.Rows.Count <> 0 Then
            For j = 0 To dtResult.Rows.Count - 1
                ' Hidden alternatives use no slot, because LineIndex and AllCardIndex advance only
                ' for visible rows.
                If dtResult.Rows(j)("P_IsVisible") Then
                    ' The column wraps at NoOfItemsPerLine and the row is AllCardIndex \
                    ' NoOfItemsPerLine. Example: with 4 per line, the fifth visible card has
                    ' AllCardIndex 4, so it lands in column 0 of row 1, at coordinateX and y 98.
                    If LineIndex = NoOfItemsPerLine Then
                        LineIndex = 0
                    End If
                    Dim NewButton As New Button
                    Dim NewLable As Label
                    Dim tax, discount, services As Double
                    If dtResult.Rows(j)("P_ImagePath").ToString.Length > 0 Then
                        ' If the image fails to load, the button falls back to standard style with
                        ' no picture.
                        Try
                            NewButton.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\" & dtResult.Rows(j)("P_ImagePath"))
                            NewButton.BackgroundImageLayout = ImageLayout.Stretch
                            NewButton.FlatStyle = FlatStyle.Flat
                        Catch ex As Exception
                            NewButton.FlatStyle = FlatStyle.Standard
                        End Try
                    Else
                        NewButton.FlatStyle = FlatStyle.Standard
                    End If
                    NewButton.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    NewButton.ForeColor = Color.FromArgb(arrSetting(93).ToString)
                    NewButton.Name = "btn" & dtResult.Rows(j)("P_ID")
                    NewButton.Size = New System.Drawing.Size(75, 75)
                    NewButton.Text = NameOfProduct & "_" & dtResult.Rows(j)("P_ADesc")
                    NewButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
                    NewButton.UseVisualStyleBackColor = True
                    NewLable = New Label
                    NewLable.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    NewLable.Size = New System.Drawing.Size(76, 18)
                    NewLable.TabIndex = 36
                    NewLable.Name = "lbl" & dtResult.Rows(j)("P_ID")

                    ' The discount is the fraction by which P_Price1 drops to the family price
                    ' P_Price3 for family combos, or to P_Price2 otherwise. A zero alternative
                    ' price means no discount. Example: Price1 10 and Price2 8 give 0.2.
                    tax = CDbl(dtResult.Rows(j)("P_Tax"))
                    If SelectRowIsFamilyCombo = True Then
                        If Val(dtResult.Rows(j)("P_Price3")) = 0 Then
                            discount = 0
                        Else
                            discount = (Val(dtResult.Rows(j)("P_Price1")) - (Val(dtResult.Rows(j)("P_Price3")))) / Val(dtResult.Rows(j)("P_Price1"))
                        End If
                    Else
                        If Val(dtResult.Rows(j)("P_Price2")) = 0 Then
                            discount = 0
                        Else
                            discount = (Val(dtResult.Rows(j)("P_Price1")) - (Val(dtResult.Rows(j)("P_Price2")))) / Val(dtResult.Rows(j)("P_Price1"))
                        End If
                    End If
                    services = CDbl(dtResult.Rows(j)("P_Services"))
                    ' When PricesOfItemPreTax is 1, the label shows the applicable price directly:
                    ' the alternative price if it is non-zero, else Price1. Otherwise tax,
                    ' discount and services are applied multiplicatively to Price1. Example: 10
                    ' with tax 0.1, discount 0.2 and services 0.05 gives 1.1*0.8*1.05*10 = 9.240.
                    If PricesOfItemPreTax = 1 Then
                        If SelectRowIsFamilyCombo = True Then
                            If Val(dtResult.Rows(j)("P_Price3")) = 0 Then
                                NewLable.Text = Val(dtResult.Rows(j)("P_Price1")).ToString("N3")
                            Else
                                NewLable.Text = Val(dtResult.Rows(j)("P_Price3")).ToString("N3")
                            End If
                        Else
                            If Val(dtResult.Rows(j)("P_Price2")) = 0 Then
                                NewLable.Text = Val(dtResult.Rows(j)("P_Price1")).ToString("N3")
                            Else
                                NewLable.Text = Val(dtResult.Rows(j)("P_Price2")).ToString("N3")
                            End If
                        End If
                    Else
                        NewLable.Text = Val((1 + tax) * (1 - discount) * (1 + services) * dtResult.Rows(j)("P_Price1")).ToString("N3")
                    End If

                    NewLable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

                    ' Inactive choices still take a slot but are shown disabled and grey with "Not
                    ' available".
                    If Not Convert.ToBoolean(dtResult.Rows(j)("P_IsActive")) Then
                        NewButton.Enabled = False
                        NewButton.FlatStyle = FlatStyle.Standard
                        NewButton.BackColor = Color.Silver
                        NewLable.Text = "Not available"
                        NewLable.ForeColor = Color.Gray
                    End If

                    ' Both branches give the same position when the first card is row 0, since
                    ' AllCardIndex is 0 there. Labels sit 75 px below their buttons.
                    If j > 0 Then
                        NewButton.Location = New System.Drawing.Point((coordinateX - (95 * LineIndex)), ((coordinateY) + (95 * (AllCardIndex \ NoOfItemsPerLine))))
                        NewLable.Location = New System.Drawing.Point((coordinateX - (95 * LineIndex)), ((coordinateY) + 75 + (95 * (AllCardIndex \ NoOfItemsPerLine))))
                    Else
                        NewButton.Location = New System.Drawing.Point(coordinateX - (95 * LineIndex), coordinateY)
                        NewLable.Location = New System.Drawing.Point(coordinateX - (95 * LineIndex), (coordinateY) + 75)
                    End If
                    itemOfGroupPNL.Controls.Add(NewButton)
                    itemOfGroupPNL.Controls.Add(NewLable)
                    ' Each button's Name carries the choice's P_ID after a "btn" prefix.
                    AddHandler NewButton.Click, AddressOf DynamicButtonAlternativesChoicesForSelectedCombo_Click
                    LineIndex += 1
                    AllCardIndex += 1
                End If
            Next
        End If
        dtResult.Dispose()
        ' Hides the last invoice and change display while choices are shown.
        lbl_LastInvoiceValue.Visible = False
        lbl_Change.Visible = False
        lbl_ChangeValue.Visible = False
        tbBarCode.Focus()
    End Sub

#End Region
#Region "DeleteItemOfCombo"

    ''' <summary>
    ''' SelectedRow is ByRef: if it now points past the last grid row, it is reset to 0 for the
    ''' caller and the first row is selected. The result is always True.
    ''' </summary>
    Public Function DeleteItemOfCombo(ByRef SelectedRow As Object) As Boolean
        Dim bDeleted As Boolean = True
        dtsAllTable.Tables(0).Rows(SelectedRow).Delete()
        ' Removes the choice buttons that belonged to the deleted combo.
        Me.itemOfGroupPNL.Controls.Clear()
        If nformationOFOrdersGV.Rows.Count > 0 Then
            If SelectedRow > nformationOFOrdersGV.Rows.Count - 1 Then
                SelectedRow = 0
                Me.nformationOFOrdersGV.Rows(0).Selected = True
            End If
        End If
        Return bDeleted
    End Function

#End Region
#Region "FoundTheMinimumAmountOfChangeQuantityOfCombo"
    ''' <summary>
    ''' Computes the smallest quantity the keypad may accept for the selected combo row. Both
    ''' minimums start at 9999 so the first real value replaces them.
    ''' </summary>
    Public Sub FoundTheMinimumAmountOfChangeQuantityOfCombo()
        nMinimumAmountForKeypad = 9999
        Dim nQty As Double = 0
        Dim nQtyAllItemOfCombo As Double = 0
        Dim nAmoountItemOFCombo As Integer = 0
        nMinimumAmountOntable = 9999
        ' The combo key is the selected row's name before the first underscore, with "*C" removed.
        ' The call returns the combo's components with the Qty each combo needs.
        Dim dtResult As DataTable = oReset.dtGetItemsInformationOfCombo(dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ItemName").ToString.Split("_")(0).Replace("*C", ""))
        For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
            ' Rows whose name starts with the unstripped prefix belong to this combo, and all
            ' their quantities add to nQty.
            If dtsAllTable.Tables(0).Rows(i).Item("ItemName").ToString.StartsWith(dtsAllTable.Tables(0).Rows(SelectedRowIndex)("ItemName").ToString.Split("_")(0)) Then
                ' For Price_Type 2 rows that match a component by barcode, the margin is the table
                ' quantity minus the component Qty, and the smallest margin is kept.
                If dtsAllTable.Tables(0).Rows(i)("Price_Type") = 2 Then
                    For II = 0 To dtResult.Rows.Count - 1
                        If dtsAllTable.Tables(0).Rows(i).Item("Barcode") = dtResult.Rows(II).Item("P_Barcode") Then
                            If nMinimumAmountOntable > dtsAllTable.Tables(0).Rows(i).Item("Quantity") - dtResult.Rows(II).Item("Qty") Then
                                nMinimumAmountOntable = dtsAllTable.Tables(0).Rows(i).Item("Quantity") - dtResult.Rows(II).Item("Qty")
                            End If
                        End If
                    Next
                End If
                nQty = nQty + dtsAllTable.Tables(0).Rows(i).Item("Quantity")
            End If
        Next

        For j As Integer = 0 To dtResult.Rows.Count - 1
            nQtyAllItemOfCombo = nQtyAllItemOfCombo + dtResult.Rows(j).Item("Qty")
        Next
        ' The combos on the table are the total component quantity divided by the quantity per
        ' combo. Example: two components of Qty 1 with table quantities 3 and 3 give 6 / 2 = 3.
        nAmountOfComboOntable = nQty / nQtyAllItemOfCombo

        ' Continuing the example, a smallest margin of 2 gives 3 - 2 + 1 = 2. Results below 1 are
        ' clamped to 1.
        nMinimumAmountForKeypad = nAmountOfComboOntable - Math.Abs(nMinimumAmountOntable) + 1
        If nMinimumAmountForKeypad < 1 Then
            nMinimumAmountForKeypad = 1
        End If
        dtResult.Dispose()
        tbBarCode.Focus()
    End Sub
#End Region
#End Region
#Region "btnAllDelete"
    ''' <summary>
    ''' Clears every order row, but only when the grid shows at least one.
    ''' </summary>
    Private Sub btnAllDelete()
        If nformationOFOrdersGV.Rows.Count > 0 Then
            dtsAllTable.Tables(0).Rows.Clear()
        End If
    End Sub
#End Region
End Class
