' Event handlers for the product card cover these tasks: the category, sub-category and product
' tree sorted by ID or by description; stock-count arithmetic in the inventory grid; proposing new
' regular and scale barcodes; opening the alternative, anti-product, extra-barcode, serial and
' quantity-transfer dialogs; and printing one line of text. Several steps pass data through form
' fields instead of arguments. CellEnter records the cell that CellStateChanged later recomputes,
' prt leaves the text for the print-page handler, and the alternative and anti-product tables keep
' their rows between dialog openings. Setting a new barcode runs txtP_Barcode_TextChanged, which
' copies it to other fields and reloads the store quantity through
' CmbStoreQty_SelectedIndexChanged.
Imports POSBuissnes
Imports System.IO.Ports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Management
Imports System.Drawing.Printing
Imports System.Security
Imports System.Net.Mail
Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

#Region "User Code"

    ''' <summary>
    ''' Opens the sub-category dialog only when IsLoaded does not report "frmSubCategory".
    ''' ShowDialog blocks until the dialog closes, so the sub-category combo and the tree are
    ''' refilled afterwards and show any sub-categories added there.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If IsLoaded("frmSubCategory") Then
            Exit Sub
        Else
            Dim frm As New frm_SubCategory
            frm.ShowDialog()
            frm.Dispose()
            FillSubCategoryCombo(cmbMainCatName.SelectedValue, cmbSubCatName, CompID, cmbBranches.SelectedValue, False)
            Load_TreeProducts()
        End If
    End Sub

    Private Sub Chkscale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Sends two Tab keystrokes, so Enter moves focus two controls forward instead of one.
            SendKeys.Send("{TAB}")
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Public Sub prt(ByVal text As String, ByVal printer As String)
        ' The PrintPage handler has no parameter for the text, so the text reaches it through this
        ' form-level field.
        TextToBePrinted = text
        Dim pd As New Printing.PrintDocument()

        Using (pd)
            pd.PrinterSettings.PrinterName = printer
            AddHandler pd.PrintPage, AddressOf PrintPageHandler
            ' Print raises PrintPage on this fresh document. The handler is detached afterwards,
            ' and the Using block disposes the document.
            pd.Print()
            RemoveHandler pd.PrintPage, AddressOf PrintPageHandler
        End Using
    End Sub

    Private Sub PrintPageHandler(ByVal sender As Object, ByVal args As PrintPageEventArgs)
        Using printFont As New Font("Arial", 16, FontStyle.Bold)
            ' Draws the whole text once at (30, 30) and leaves HasMorePages unset, so one page
            ' prints. The text is not wrapped, and anything wider than the page is cut off.
            args.Graphics.DrawString(TextToBePrinted, printFont, Brushes.Black, 30, 30)
        End Using
    End Sub

#End Region

    Private Sub ChSortByID_CheckedChanged(sender As Object, e As EventArgs) Handles CB_SortByID.CheckedChanged
        Dim ds As DataSet
        Dim ds2 As DataSet
        Dim ds3 As DataSet
        Dim i As Integer
        Dim j As Integer

        If CB_SortByID.Checked = True Then
            ' Clearing the other box keeps the two sort options exclusive. If it was checked, its
            ' own handler runs now and reloads the default tree, and that tree is then cleared and
            ' replaced below.
            CB_SortByDes.Checked = False
            TreeProduct.Nodes.Clear()
            ' Falls back to the local branch when no branch is selected, as it is while the card is
            ' being made (the designer checks this box before the branch list is filled).
            Dim branchsNum = 0
            If cmbBranches.SelectedValue IsNot Nothing Then
                branchsNum = cmbBranches.SelectedValue
            Else
                branchsNum = LocalBranchNo
            End If
            ds = MainCategory.SelectAll_MainCategoryOrdeByID(CompID, branchsNum)
            For i = 0 To ds.Tables(0).Rows.Count - 1
                Dim tnc As New TreeNode
                If InterfaceLanguage = InterfaceArabic Then
                    tnc = New TreeNode(ds.Tables(0).Rows(i).Item("Cat_ADesc").ToString)
                Else
                    tnc = New TreeNode(ds.Tables(0).Rows(i).Item("Cat_EDesc").ToString)
                End If

                tnc.Tag = ds.Tables(0).Rows(i).Item("Cat_ID").ToString
                ' Passes column 0 of the main-category row as the category key. In sub-category
                ' rows, column 0 is the key, column 1 the Arabic name and column 2 the English
                ' name.
                ds3 = SubCategory.SelectSubCategoryInformations_ByMainCatIDOrderByID(ds.Tables(0).Rows(i).Item(0).ToString, CompID, branchsNum)
                For j = 0 To ds3.Tables(0).Rows.Count - 1
                    Dim tns As New TreeNode
                    If InterfaceLanguage = InterfaceArabic Then
                        tns = New TreeNode(ds3.Tables(0).Rows(j).Item(1).ToString)
                    Else
                        tns = New TreeNode(ds3.Tables(0).Rows(j).Item(2).ToString)
                    End If

                    tns.Tag = ds3.Tables(0).Rows(j).Item(0).ToString
                    ' Products are fetched for one category and sub-category pair. Column 0 of a
                    ' product row goes into the Tag, column 3 holds the Arabic text and column 21
                    ' the English text.
                    ds2 = Product.GetProductInformations_ByDetailsID_OrderByID(ds.Tables(0).Rows(i).Item(0).ToString, ds3.Tables(0).Rows(j).Item(0).ToString, -1, CompID, branchsNum)
                    For k = 0 To ds2.Tables(0).Rows.Count - 1
                        Dim tnp As New TreeNode
                        If InterfaceLanguage = InterfaceArabic Then
                            tnp = New TreeNode(ds2.Tables(0).Rows(k).Item(3).ToString)
                        Else
                            tnp = New TreeNode(ds2.Tables(0).Rows(k).Item(21).ToString)
                        End If

                        tnp.Tag = ds2.Tables(0).Rows(k).Item(0).ToString
                        tns.Nodes.Add(tnp)
                    Next
                    tnc.Nodes.Add(tns)
                    tns.ForeColor = Color.BlueViolet
                Next
                TreeProduct.Nodes.Add(tnc)
                tnc.ForeColor = Color.Red
                ' With two or more main categories, each one starts collapsed. A single main
                ' category is expanded so its sub-categories show at once.
                If ds.Tables(0).Rows.Count > 1 Then
                    tnc.Collapse()
                Else
                    tnc.Expand()
                End If
            Next
            ' The expand button reads "+" because the rebuilt tree starts collapsed.
            Btn_ExpendTree.Text = "+"
        Else
            ' Unchecking the box without checking the other one returns the tree to its default
            ' order.
            Load_TreeProducts()
            Btn_ExpendTree.Text = "+"
        End If
    End Sub

    Private Sub ChSortByDes_CheckedChanged(sender As Object, e As EventArgs) Handles CB_SortByDes.CheckedChanged
        Dim ds As DataSet
        Dim ds2 As DataSet
        Dim ds3 As DataSet
        Dim i As Integer
        Dim j As Integer

        If CB_SortByDes.Checked = True Then
            CB_SortByID.Checked = False
            TreeProduct.Nodes.Clear()

            ' Fetches main categories without company or branch arguments. The sub-category and
            ' product queries below take cmbBranches.SelectedValue directly, with no fallback to
            ' LocalBranchNo as in the ID-sorted tree.
            ds = MainCategory.SelectAll_MainCategoryOrdeByDes()
            For i = 0 To ds.Tables(0).Rows.Count - 1
                Dim tnc As New TreeNode
                If InterfaceLanguage = InterfaceArabic Then
                    tnc = New TreeNode(ds.Tables(0).Rows(i).Item("Cat_ADesc").ToString)
                Else
                    tnc = New TreeNode(ds.Tables(0).Rows(i).Item("Cat_EDesc").ToString)
                End If

                tnc.Tag = ds.Tables(0).Rows(i).Item("Cat_ID").ToString
                ds3 = SubCategory.SelectSubCategoryInformations_ByMainCatIDOrderByDesc(ds.Tables(0).Rows(i).Item(0).ToString, CompID, cmbBranches.SelectedValue)
                For j = 0 To ds3.Tables(0).Rows.Count - 1
                    Dim tns As New TreeNode
                    If InterfaceLanguage = InterfaceArabic Then
                        tns = New TreeNode(ds3.Tables(0).Rows(j).Item(1).ToString)
                    Else
                        tns = New TreeNode(ds3.Tables(0).Rows(j).Item(2).ToString)
                    End If

                    tns.Tag = ds3.Tables(0).Rows(j).Item(0).ToString
                    ds2 = Product.SelectProductInformations_ByDetailsID_OrderByDesc(ds.Tables(0).Rows(i).Item(0).ToString, ds3.Tables(0).Rows(j).Item(0).ToString, -1, CompID, cmbBranches.SelectedValue)
                    For k = 0 To ds2.Tables(0).Rows.Count - 1
                        Dim tnp As New TreeNode
                        If InterfaceLanguage = InterfaceArabic Then
                            tnp = New TreeNode(ds2.Tables(0).Rows(k).Item(3).ToString)
                        Else
                            tnp = New TreeNode(ds2.Tables(0).Rows(k).Item(21).ToString)
                        End If

                        tnp.Tag = ds2.Tables(0).Rows(k).Item(0).ToString
                        tns.Nodes.Add(tnp)
                    Next
                    tnc.Nodes.Add(tns)
                    tns.ForeColor = Color.BlueViolet
                Next
                TreeProduct.Nodes.Add(tnc)
                tnc.ForeColor = Color.Red
                If ds.Tables(0).Rows.Count > 1 Then
                    tnc.Collapse()
                Else
                    tnc.Expand()
                End If
            Next
            Btn_ExpendTree.Text = "+"
        Else
            Load_TreeProducts()
            Btn_ExpendTree.Text = "+"
        End If
    End Sub

    Private Sub gvInventoryProduct_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles gvInventoryProduct.CellEnter
        ' Stores the entered cell so CellStateChanged, which fires on selection and other state
        ' changes, knows which row and column to recompute. A RowIndex of -1 is the header row.
        rowindex = e.RowIndex
        columnindex = e.ColumnIndex
    End Sub

    Private Sub gvInventoryProduct_CellStateChanged(sender As Object, e As DataGridViewCellStateChangedEventArgs) Handles gvInventoryProduct.CellStateChanged


        ' Recomputes only when the last entered cell is at column index 6, matched by position
        ' rather than by name.
        If rowindex <> -1 And columnindex = 6 Then
            If gvInventoryProduct.Rows(rowindex).Cells("Col_ActualQuantity").Value IsNot Nothing AndAlso gvInventoryProduct.Rows(rowindex).Cells("Col_ActualQuantity").Value.ToString() <> "" Then

                ' EditedFormattedValue reads the text as typed, including an edit not yet
                ' committed. VB converts that text to numbers, so non-numeric text raises an
                ' exception here. Example: actual 8, book 10 and cost 2.5 give a difference of -2,
                ' a difference cost of -5 and a cost balance of 20.
                Dim d As Double = gvInventoryProduct.Rows(rowindex).Cells("Col_ActualQuantity").EditedFormattedValue - gvInventoryProduct.Rows(rowindex).Cells("Col_JardCurrentQnty").EditedFormattedValue
                gvInventoryProduct.Rows(rowindex).Cells("Col_differenceQuantity").Value = d
                Dim Cost As Double = d * gvInventoryProduct.Rows(rowindex).Cells("Col_Cost").EditedFormattedValue
                gvInventoryProduct.Rows(rowindex).Cells("Col_DifferenceCost").Value = Math.Round(Cost, 3)

                gvInventoryProduct.Rows(rowindex).Cells("Col_CostBalance").Value = Math.Round(gvInventoryProduct.Rows(rowindex).Cells("Col_Cost").EditedFormattedValue * gvInventoryProduct.Rows(rowindex).Cells("Col_ActualQuantity").EditedFormattedValue, 3)
                If Cb_EditStartBalance.Checked = True Then

                    ' The start quantity copies the committed Value of the actual count, not the
                    ' edited text used above.
                    gvInventoryProduct.Rows(rowindex).Cells("Col_StartQty").Value = gvInventoryProduct.Rows(rowindex).Cells("Col_ActualQuantity").Value
                End If
            End If


        End If
    End Sub

    ''' <summary>
    ''' A click on the stock count's page, outside its fields, goes to the barcode to scan.
    ''' </summary>
    Private Sub TabP_StockTaking_Click(sender As Object, e As EventArgs) Handles TabP_StockTaking.Click
        If txtSearchBarcod.Enabled Then txtSearchBarcod.Focus()
    End Sub

    ''' <summary>
    ''' Coming into the label options shows them as last saved (each print saves them).
    ''' </summary>
    Private Sub GB_4F6_Enter(sender As Object, e As EventArgs) Handles GB_4F6.Enter
        fillPrintingSettings()
    End Sub

    ''' <summary>
    ''' A click on a cell of the cost or scale list starts editing it, so a price is typed at once.
    ''' </summary>
    Private Sub gvCostProduct_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles gvCostProduct.CellMouseClick, gvScaleItem.CellMouseClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then CType(sender, DataGridView).BeginEdit(True)
    End Sub

    ''' <summary>
    ''' A typed value that doesn't fit its column stays in the cell to be corrected, without the
    ''' grid's own error box.
    ''' </summary>
    Private Sub gvCostProduct_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles gvCostProduct.DataError
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' A sale price below the cost, which the card refuses, shows red in the cost list.
    ''' </summary>
    Private Sub gvCostProduct_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles gvCostProduct.RowPostPaint
        Dim row As DataGridViewRow = gvCostProduct.Rows(e.RowIndex)
        ' Val reads the leading number of each text, and empty cells count as 0. Example: cost
        ' "12.5" against sale "10" paints the cell red. Resetting to Color.Empty on every repaint
        ' clears the red once the price is raised.
        Dim loss As Boolean = Val(Convert.ToString(row.Cells("Col_PCost").Value)) > Val(Convert.ToString(row.Cells("Col_PriceSale1").Value))
        row.Cells("Col_PriceSale1").Style.BackColor = If(loss, Color.Red, Color.Empty)
    End Sub

#Region "Trans Detales and Prices"

    Private Sub Btn_TransQty_Click(sender As Object, e As EventArgs) Handles Btn_TransQtyStore.Click
        Try
            Dim frm As New Frm_TransQty()
            ' Any exception from creating or showing the transfer dialog is caught and no message
            ' is shown.
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
#End Region


    Private Sub btn_AutoGenarateBarcode_Click(sender As Object, e As EventArgs) Handles btn_AutoGenarateBarcode.Click

        ' A sub-category must be chosen, because its number becomes part of the proposed barcode.
        If cmbSubCatName.Text = "" Then

            Dim f As New frm_Msg(SharedFunction.ChangeMessages("PleaseChoosemainCategory"), False, 0)
            f.ShowDialog()
            cmbSubCatName.Focus()
        Else
            Dim FirstItem As String
            Dim ScaleBarcode As String
            Dim AllDtScale As DataTable
            ' Resets the card to a non-scale item with the first unit, and clears the fields
            ' before the new code is filled in.
            CB_scale.Checked = False
            cmbUnitName.SelectedIndex = 0
            ClearComponetns()
            Try
                Dim dtSubCat As New DataTable

                If cmbSubCatName.Text = "" Then
                    If cmbMainCatName.Text <> "" Then
                        dtSubCat = SubCategory.GetSubCategoryInformations_ByMainCatID(cmbMainCatName.SelectedValue, CompID, cmbBranches.SelectedValue).Tables(0)
                    Else
                        AllDtScale = SubCategory.GetAll_SubCategoryInformations(CompID, cmbBranches.SelectedValue)
                        dtSubCat = AllDtScale
                    End If
                    If dtSubCat.Rows.Count > 0 Then
                        ScaleBarcode = dtSubCat.Rows(0).Item(0).ToString()
                    End If
                Else
                    ' The outer check ensures the sub-category text is not empty, so the barcode
                    ' prefix comes from the selected sub-category value.
                    ScaleBarcode = cmbSubCatName.SelectedValue
                End If

                ' The string value is compared numerically. Single-digit sub-categories give
                ' seven-digit codes: "99", one digit, then four digits. Example: sub-category 5
                ' with highest code 9950017 gives 17 + 1 = 18 and so 9950018. With no match,
                ' ISNULL yields 0 + 1, giving 9950001.
                If ScaleBarcode < 10 Then
                    Dim SubCatNumLength As Integer = ("99" & ScaleBarcode).Length
                    ' The prefix length is built into the SQL text, while the prefix itself is
                    ' sent as the @SubCatNo parameter.
                    Dim dtMaxLastItem As DataTable = Product.GetMaxBarcode("SELECT ISNULL(Max(Convert(Int,RIGHT(P_Barcode,4))),0) + 1 AS MaxBarcode FROM Products WHERE LEFT (P_Barcode," & SubCatNumLength & ") = @SubCatNo AND LEN(P_Barcode) = 7", "99" & ScaleBarcode, CompID, cmbBranches.SelectedValue)
                    If dtMaxLastItem.Rows.Count > 0 Then
                        ' Prefixing "000" and keeping the last four characters zero-pads the
                        ' sequence to four digits. A sequence of 10000 or more keeps only its last
                        ' four digits, so 10000 becomes "0000".
                        FirstItem = "000" & dtMaxLastItem.Rows(0).Item("MaxBarcode").ToString()
                        Dim strLast As String = FirstItem.Substring(FirstItem.Length - 4)
                        txtP_Barcode.Text = "99" & ScaleBarcode & strLast
                        ' The item number copies the barcode only when it is still empty, so a
                        ' number typed earlier is kept.
                        If txtP_No.Text.Trim = "" Then
                            txtP_No.Text = "99" & ScaleBarcode & strLast
                        End If
                        txtP_AName.Focus()
                    End If

                Else
                    Dim SubCatNumLength As Integer = ("99" & ScaleBarcode).Length
                    ' Sub-categories of 10 and above have a prefix such as "9912". The length
                    ' filter keeps longer codes that share the prefix, such as those of
                    ' sub-categories 100 to 109 for "9910", out of the maximum. Example:
                    ' sub-category 12 with highest code 99120041 gives 99120042.
                    Dim dtMaxLastItem As DataTable = Product.GetMaxBarcode("SELECT ISNULL(Max(Convert(Int,RIGHT(P_Barcode,4))),0) + 1 AS MaxBarcode FROM Products WHERE LEFT (P_Barcode," & SubCatNumLength & ") = @SubCatNo AND LEN(P_Barcode) = " & (SubCatNumLength + 4), "99" & ScaleBarcode, CompID, cmbBranches.SelectedValue)
                    If dtMaxLastItem.Rows.Count > 0 Then
                        FirstItem = "000" & dtMaxLastItem.Rows(0).Item("MaxBarcode").ToString()
                        Dim strLast As String = FirstItem.Substring(FirstItem.Length - 4)
                        txtP_Barcode.Text = "99" & ScaleBarcode & strLast
                        If txtP_No.Text.Trim = "" Then
                            txtP_No.Text = "99" & ScaleBarcode & strLast
                        End If
                        txtP_AName.Focus()
                    End If

                End If


                btn_StripSave.Enabled = True
                ' Hides the scale-class picker, which is shown only for scale barcodes, and
                ' returns the barcode box to its 176 by 20 size.
                cmbScaleClass.Visible = False
                txtP_Barcode.Size = New System.Drawing.Size(176, 20)
                If InterfaceLanguage = InterfaceArabic Then
                Else
                End If

                GetProductInformations(Trim(txtP_Barcode.Text), 0, True)
            Catch ex As Exception
                ' Any failure in the lookups or the query is shown to the user as its message
                ' text.
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    Private Sub CheckBarcode(ByVal Barcode As String)
    End Sub


    Private Sub btn_BarcodItemM_Click(sender As Object, e As EventArgs) Handles btn_BarcodItemM.Click
        If cmbSubCatName.Text = "" Then
            Dim f As New frm_Msg(SharedFunction.ChangeMessages("PleaseChoosemainCategory"), False, 0)
            f.ShowDialog()
            cmbSubCatName.Focus()
        Else
            ' Scale barcodes are the scale-class text followed by five digits. The picker is shown
            ' and defaults to its first entry.
            cmbScaleClass.Visible = True
            If cmbScaleClass.SelectedIndex < 0 Then
                cmbScaleClass.SelectedIndex = 0
            End If
            ' dtScaleItem holds the existing scale items of the chosen class. IIf falls back to
            ' class 21 when the picker text is empty.
            dtScaleItem = Product.dtGetScaleItem(CompanyIncludeTax, SalePriceType, IIf(cmbScaleClass.Text = "", 21, cmbScaleClass.Text), 0)
            CB_scale.Checked = True
            cmbUnitName.SelectedValue = 2

            Dim I As Integer = 1
            Dim j As Integer = 0
            Dim Bvalue As Boolean = True
            ' Searches the numbers from 1 to the row count for the first one not used. A number i2
            ' counts as taken only if prefix plus its five-digit form matches one of the first i2
            ' rows. Example: rows 2100001, 2100002 and 2100004 make i2 = 3 the first free number,
            ' giving 2100003.
            For i2 As Integer = 1 To dtScaleItem.Rows.Count
                For j = 0 To i2 - 1
                    Dim itemNO As String = "0000"
                    itemNO = itemNO & i2
                    ' Padding with "0000" and keeping five characters turns 3 into "00003" and 12
                    ' into "00012".
                    If dtScaleItem.Rows(j)("P_Barcode") = cmbScaleClass.Text + itemNO.Substring(itemNO.Length - 5, 5) Then
                        Bvalue = False
                    End If
                Next

                If Bvalue = True Then
                    If i2 < 10 Then
                        txtP_Barcode.Text = cmbScaleClass.Text & "0000" & i2
                        ' The handler is called directly so the new barcode is copied into the
                        ' other fields and the store quantity is refreshed.
                        txtP_Barcode_TextChanged(sender, e)
                        txtP_AName.Focus()
                        Return
                    End If
                    If i2 < 100 And i2 >= 10 Then
                        txtP_Barcode.Text = cmbScaleClass.Text & "000" & i2
                        txtP_Barcode_TextChanged(sender, e)
                        txtP_AName.Focus()
                        Return
                    End If
                    txtP_Barcode.Text = cmbScaleClass.Text & "00" & i2
                    txtP_Barcode_TextChanged(sender, e)
                    txtP_AName.Focus()
                    Return
                End If

                Bvalue = True
            Next
            ' Runs when every number from 1 to the row count is taken. Each count range then takes
            ' the last row's barcode as Int64 plus one, for example 2100003 to 2100004.
            If dtScaleItem.Rows.Count > 0 Then
                If dtScaleItem.Rows.Count < 9 Then
                    txtP_Barcode.Text = Convert.ToInt64(dtScaleItem.Rows(dtScaleItem.Rows.Count - 1).Item("P_Barcode")) + 1
                    txtP_Barcode_TextChanged(sender, e)
                    txtP_AName.Focus()
                ElseIf dtScaleItem.Rows.Count < 99 And dtScaleItem.Rows.Count >= 9 Then
                    txtP_Barcode.Text = Convert.ToInt64(dtScaleItem.Rows(dtScaleItem.Rows.Count - 1).Item("P_Barcode")) + 1
                    txtP_Barcode_TextChanged(sender, e)
                    txtP_AName.Focus()
                Else
                    txtP_Barcode.Text = Convert.ToInt64(dtScaleItem.Rows(dtScaleItem.Rows.Count - 1).Item("P_Barcode")) + 1
                    txtP_Barcode_TextChanged(sender, e)
                    txtP_AName.Focus()
                End If
            Else
                ' With no scale items in the class, numbering starts at 00001. Only this case also
                ' calls GetProductInformations and leaves the cursor in txtP_No1 with its text
                ' selected.
                txtP_Barcode.Text = cmbScaleClass.Text & "00001"
                txtP_Barcode_TextChanged(sender, e)
                txtP_AName.Focus()

                GetProductInformations(Trim(txtP_Barcode.Text), 0, True)
                txtP_No1.Focus()
                txtP_No1.SelectAll()
            End If
        End If
    End Sub


    Private Sub txtP_Barcode_TextChanged(sender As Object, e As EventArgs)
        If txtP_Barcode.Text <> "" Then
            ' BarcodeSerch keeps the same text as BarcodeTest, and focus moves to BarcodeTest.
            BarcodeTest.Text = txtP_Barcode.Text
            BarcodeSerch = BarcodeTest.Text
            BarcodeTest.Focus()
        End If
        ' When Opr is 2, the barcode is also copied into the item-number, item-balance, supplier
        ' item-number and txt_brcode fields on other tabs.
        If Opr = 2 Then
            txtItemNo.Text = txtP_Barcode.Text
            txtBarcodeItemBalance.Text = txtP_Barcode.Text
            txtSupplierComItemNo.Text = txtP_Barcode.Text
            txt_brcode.Text = txtP_Barcode.Text
        End If
        RefershMultiStore()
        ' Starts a new empty list, so added barcodes gathered for the previous item are not kept
        ' for this one.
        AddBarcode_Arr = New ArrayList
    End Sub

    Private Sub CmbStoreQty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStoreQty.SelectedIndexChanged
        Try
            Dim dt As New DataTable
            If txtP_Barcode.Text <> String.Empty Then
                ' Reads the current quantity of this barcode in the selected store. BCheckInMulte
                ' records whether a row exists for that store. With an empty barcode, nothing
                ' changes.
                dt = Product.getMultQTy(txtP_Barcode.Text, CmbStoreQty.SelectedValue, CompID, cmbBranches.SelectedValue)
                If dt.Rows.Count > 0 Then
                    txtQtyStore.Text = dt.Rows(0).Item("P_Current_Qnty")
                    BCheckInMulte = True
                Else
                    txtQtyStore.Text = 0
                    BCheckInMulte = False
                End If
            End If

        Catch ex As Exception
            ' On an exception the quantity shows 0, while BCheckInMulte keeps its previous value.
            txtQtyStore.Text = 0
        End Try
    End Sub

    Private Sub Btn_Alternative_Click(sender As Object, e As EventArgs) Handles Btn_Alternative.Click
        If txtP_Barcode.Text <> String.Empty Then
            Dim frm As New Frm_AntiProdect With {.Type = True}
            frm.BarcodAlter = txtP_Barcode.Text

            ' The saved alternatives go back to the dialog only when their first row's Barcod
            ' matches the current barcode. For another item the dialog's own table is cleared.
            ' After the dialog closes, its table replaces the saved one.
            If dtAlterSave.Rows.Count > 0 Then
                If dtAlterSave.Rows(0).Item("Barcod") = txtP_Barcode.Text Then
                    frm.dtSave = dtAlterSave
                Else
                    frm.dtSave.Clear()
                End If
            End If
            frm.ShowDialog()
            dtAlterSave = frm.dtSave
            frm.Dispose()
        End If
    End Sub

    Private Sub Btn_AdditionBarcode_Click(sender As Object, e As EventArgs) Handles Btn_AdditionBarcode.Click
        If txtP_Barcode.Text <> String.Empty Then
            ' Opens the additional-barcode dialog for the selected branch, with the current
            ' barcode set as the main barcode.
            Dim frm As New frm_AdditionalBarcode(cmbBranches.SelectedValue)
            frm.MainBarcode = txtP_Barcode.Text
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub


    Private Sub Btn_AntiProducts_Click(sender As Object, e As EventArgs) Handles Btn_AntiProducts.Click
        If txtP_Barcode.Text <> String.Empty Then
            Dim frm As New Frm_AntiProdect

            frm.BarcodAlter = txtP_Barcode.Text
            ' Follows the same rule as the alternatives but uses dtAntiSave, and leaves Type at
            ' its default.
            If dtAntiSave.Rows.Count > 0 Then
                If dtAntiSave.Rows(0).Item("Barcod") = txtP_Barcode.Text Then
                    frm.dtSave = dtAntiSave
                Else
                    frm.dtSave.Clear()
                End If
            End If

            frm.ShowDialog()
            dtAntiSave = frm.dtSave
            frm.Dispose()
        End If
    End Sub


    Private Sub btn_Seiral_Click(sender As Object, e As EventArgs) Handles btn_Seiral.Click
        If txtP_Barcode.Text.Trim = "" Then
            Exit Sub
        End If

        Dim dt As New DataTable
        dt.Columns.Add("Prodect")
        dt.Columns.Add("SerialNumber")
        ' Collects the existing serials of the barcode into a two-column table of product and
        ' serial number for the dialog.
        Dim ds As DataSet = Serial.SelectSerial(txtP_Barcode.Text.Trim)
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dt.Rows.Add(txtP_Barcode.Text.Trim, ds.Tables(0).Rows(i).Item("SerialNumberID"))
        Next
        Using frm As New Frm_Seiral(txtP_Barcode.Text, dt)
            frm.ProdectToSerial = txtP_Barcode.Text
            ' When serials already exist, no new quantity is requested. Otherwise the dialog
            ' expects as many serials as the add quantity, where Val makes an empty or non-numeric
            ' entry 0.
            If dt.Rows.Count > 0 Then
                frm.QtyVoutcher = 0
            Else
                frm.QtyVoutcher = Val(txtAddQty.Text)
            End If
            frm.ShowDialog()
        End Using


    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Cancelling disables and clears the card, then rebuilds the default tree.
        DisableControls()
        ClearComponetns()
        Load_TreeProducts()
    End Sub

    Private Sub Btn_RunItemBalance_Click(sender As Object, e As EventArgs) Handles Btn_RunItemBalance.Click
        ' An empty balance barcode does nothing. If the query fails, the grid is cleared and the
        ' error message is shown.
        If txtBarcodeItemBalance.Text.Trim = "" Then
            Exit Sub
        End If

        Dim ds As New DataSet
        Try
            ds = Product.SelectProductBalance(txtBarcodeItemBalance.Text)
            If ds.Tables(0).Rows.Count > 0 Then
                ' The grid is rebound when rows come back, and an empty result clears it.
                gv_ItemBalance.DataSource = ds.Tables(0)
            Else
                gv_ItemBalance.DataSource = Nothing
            End If
        Catch ex As Exception
            gv_ItemBalance.DataSource = Nothing
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The last barcode typed, as copied into BarcodeTest.
    ''' </summary>
    Private BarcodeSerch As String = ""

    ''' <summary>
    ''' Reloads the selected store's quantity for the current barcode.
    ''' </summary>
    Private Sub RefershMultiStore()
        ' Passes the combo and empty event arguments, so the handler runs as if the store
        ' selection had changed.
        CmbStoreQty_SelectedIndexChanged(CmbStoreQty, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' False (after the message) when the cost or the current quantity is not a number.
    ''' </summary>
    Private Function checkValid() As Boolean
        For Each txt As TextBox In {txtCost, txtP_CurrentQty}
            ' Empty boxes pass the check. Only the first box with non-numeric text is reported and
            ' focused with its text selected, so a second bad box surfaces on the next call.
            If txt.Text.Trim <> "" AndAlso Not IsNumeric(txt.Text) Then
                Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
                fmsg.ShowDialog()
                txt.Focus()
                txt.SelectAll()
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Saves the image picked for the item or the display screen, then clears the pending capture.
    ''' </summary>
    Private Sub SaveImageFile()
        ' Saves only when an image path was picked. CaptureType is reset to 0 either way.
        If Filepath <> "" Then SavingImage(Filepath, imgType)
        CaptureType = 0
    End Sub

    ''' <summary>
    ''' The barcode with the characters that a file name cannot hold removed.
    ''' </summary>
    Private Function filterBarcode(ByVal txt As TextBox) As String
        Dim name As String = txt.Text.Trim
        For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
            ' Removes every character that Path.GetInvalidFileNameChars reports, so "12/34"
            ' becomes "1234".
            name = name.Replace(c, "")
        Next
        Return name
    End Function

End Class
