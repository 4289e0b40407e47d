' Handlers and helpers for the product form. They build a three-level category, subcategory and
' product tree, post stored quantities as one purchase per store, and total cost, sale and profit
' figures into labels. They also record product serial numbers, export a table to an Excel file
' and fill the edit fields when a tree node is selected. Node Tags written by the tree builder are
' the IDs that TreeProduct_AfterSelect reads back by node level. serialArrFinal collects serials
' between the serial dialog and the saved serial moves, and dtCostProduct must be filled before
' TotalCost runs.
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Drawing.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports POSBuissnes
Imports System.Web.UI
Imports WebEye.Controls.WinForms.WebCameraControl

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With caption "+", rebuilds the tree fully expanded down to products; otherwise
    ''' Load_TreeProducts rebuilds it and the caption goes back to "+". Sorting is chosen per level
    ''' from the two checkboxes, and ID order is tested first, so it wins when both are checked.
    ''' </summary>
    Private Sub btnExpendTree_Click(sender As Object, e As EventArgs) Handles Btn_ExpendTree.Click
        If Btn_ExpendTree.Text = "+" Then
            TreeProduct.Nodes.Clear()
            Dim Dt As DataSet
            If CB_SortByID.Checked = True Then
                Dt = POSBuissnes.MainCategory.SelectAll_MainCategoryOrdeByID(CompID, cmbBranches.SelectedValue)
            Else
                If CB_SortByDes.Checked Then
                    ' Unlike the other two main-category queries, the description-ordered one
                    ' receives no company or branch arguments.
                    Dt = POSBuissnes.MainCategory.SelectAll_MainCategoryOrdeByDes()
                Else
                    Dt = POSBuissnes.MainCategory.GetAll_MainCategoryInformations(CompID, cmbBranches.SelectedValue)
                End If
            End If
            Dim Dt1, Dt2 As DataSet

            ' Runs one subcategory query per main category and one product query per subcategory:
            ' 5 main categories with 4 subcategories each cost 1 + 5 + 20 = 26 queries.
            For i = 0 To Dt.Tables(0).Rows.Count - 1
                Dim NODE As TreeNode
                If (InterfaceLanguage = InterfaceArabic) Then
                    NODE = New TreeNode(Dt.Tables(0).Rows(i).Item("Cat_ADesc").ToString)
                Else
                    NODE = New TreeNode(Dt.Tables(0).Rows(i).Item("Cat_EDesc").ToString)
                End If
                ' The Tag is read back as the main category's SelectedValue when a level-0 node is
                ' selected.
                NODE.Tag = Dt.Tables(0).Rows(i).Item("Cat_ID").ToString
                If CB_SortByID.Checked = True Then
                    ' The main category ID is passed by column position 0, while the Tag above
                    ' reads Cat_ID by name.
                    Dt1 = POSBuissnes.SubCategory.SelectSubCategoryInformations_ByMainCatIDOrderByID(Dt.Tables(0).Rows(i).Item(0).ToString, CompID, cmbBranches.SelectedValue)
                Else
                    If CB_SortByDes.Checked Then
                        Dt1 = POSBuissnes.SubCategory.SelectSubCategoryInformations_ByMainCatIDOrderByDesc(Dt.Tables(0).Rows(i).Item(0).ToString, CompID, cmbBranches.SelectedValue)
                    Else
                        Dt1 = POSBuissnes.SubCategory.GetSubCategoryInformations_ByMainCatID(Dt.Tables(0).Rows(i).Item(0).ToString, CompID, cmbBranches.SelectedValue)
                    End If
                End If

                For j = 0 To Dt1.Tables(0).Rows.Count - 1


                    Dim Node2 As TreeNode
                    If (InterfaceLanguage = InterfaceArabic) Then
                        ' Subcategory rows are read by position: column 1 is the Arabic name, 2
                        ' the English name and 0 the ID used as the Tag.
                        Node2 = New TreeNode(Dt1.Tables(0).Rows(j).Item(1).ToString)
                    Else
                        Node2 = New TreeNode(Dt1.Tables(0).Rows(j).Item(2).ToString)
                    End If
                    Node2.Tag = Dt1.Tables(0).Rows(j).Item(0).ToString
                    If CB_SortByID.Checked = True Then
                        ' Product queries take both the main and the subcategory ID; the two
                        ' sorted variants also take an extra argument 1 that the unsorted one
                        ' lacks.
                        Dt2 = POSBuissnes.Product.GetProductInformations_ByDetailsID_OrderByID(Dt.Tables(0).Rows(i).Item(0).ToString, Dt1.Tables(0).Rows(j).Item(0).ToString, 1, CompID, cmbBranches.SelectedValue)
                    Else
                        If CB_SortByDes.Checked Then
                            Dt2 = POSBuissnes.Product.SelectProductInformations_ByDetailsID_OrderByDesc(Dt.Tables(0).Rows(i).Item(0).ToString, Dt1.Tables(0).Rows(j).Item(0).ToString, 1, CompID, cmbBranches.SelectedValue)
                        Else
                            Dt2 = POSBuissnes.Product.GetProductInformations_ByDetailsID(Dt.Tables(0).Rows(i).Item(0).ToString, Dt1.Tables(0).Rows(j).Item(0).ToString, CompID, cmbBranches.SelectedValue)
                        End If


                    End If

                    For k = 0 To Dt2.Tables(0).Rows.Count - 1
                        Dim Node3 As TreeNode
                        If (InterfaceLanguage = InterfaceArabic) Then
                            ' Product rows are read by position: column 3 is the Arabic name, 21
                            ' the English name and 0 the Tag, which is passed to
                            ' GetProductInformations on selection.
                            Node3 = New TreeNode(Dt2.Tables(0).Rows(k).Item(3).ToString)
                        Else
                            Node3 = New TreeNode(Dt2.Tables(0).Rows(k).Item(21).ToString)
                        End If
                        Node3.Tag = Dt2.Tables(0).Rows(k).Item(0).ToString
                        Node2.Nodes.Add(Node3)

                    Next
                    NODE.Nodes.Add(Node2)
                    NODE.ForeColor = Color.BlueViolet
                Next
                TreeProduct.Nodes.Add(NODE)

                ' Every main-category node ends up red, whatever colour was set inside the
                ' subcategory loop, and is expanded so all its products show.
                NODE.ForeColor = Color.Red
                NODE.ExpandAll()


            Next
            ' The caption holds the state that the next click switches away from.
            Btn_ExpendTree.Text = "-"
        Else
            Load_TreeProducts()
            Btn_ExpendTree.Text = "+"

        End If
    End Sub

    ''' <summary>
    ''' For each store returned by GetStoreInMultQty, fills DT with that store's products and saves
    ''' it as one master purchase, then calls UdapteValuep for the store. The button is hidden once
    ''' all stores are done.
    ''' </summary>
    Private Sub Button9_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_ItemsTrans.Click
        Dim DT As New DataTable

        ' Rows are added by position at the Rows.Add call below, so these 12 columns must stay in
        ' step with the 12 values given there.
        DT.Columns.Add("Barcode")
        DT.Columns.Add("ItemName")
        DT.Columns.Add("G_ID")
        DT.Columns.Add("Unit_No")
        DT.Columns.Add("Quantity")
        DT.Columns.Add("Services")
        DT.Columns.Add("P_Cost")
        DT.Columns.Add("Discount")
        DT.Columns.Add("SalePrice")
        DT.Columns.Add("IndexRow")
        DT.Columns.Add("ExpairyDate")
        DT.Columns.Add("Bouns")

        Dim dtBranch, dtProd, dtStore, dtCost As New DataTable

        dtStore = POSBuissnes.Product.GetStoreInMultQty()
        For i As Integer = 0 To dtStore.Rows.Count - 1
            ' Each store's purchase holds that store's lines only.
            DT.Rows.Clear()
            dtProd = POSBuissnes.Product.GetMultQtyByStore(dtStore.Rows(i)("StoreNo"), CompID, cmbBranches.SelectedValue)
            ' Expects at least one product row per store, because the branch and the purchase
            ' store are both taken from the first row.
            dtBranch = POSBuissnes.Product.GetBranchByStore(dtProd.Rows(0)("StoreNo"))


            For K As Integer = 0 To dtProd.Rows.Count - 1

                dtCost = POSBuissnes.Product.GetCostInProdect(dtProd.Rows(K)("ProductNo"), CompID, cmbBranches.SelectedValue)

                Dim ds As DataTable
                ds = POSBuissnes.Product.SelectScalUnit(dtProd.Rows(K)("ProductNo"), CompID, cmbBranches.SelectedValue)

                ' Barcode and G_ID both receive the ProductNo and the item name is left empty.
                ' Unit and cost come from the first row of their lookups, quantity is the current
                ' stored quantity, and the remaining columns are zero.
                DT.Rows.Add(dtProd.Rows(K)("ProductNo"), "", dtProd.Rows(K)("ProductNo"), ds.Rows(0)("P_Unit_No"), dtProd.Rows(K)("P_Current_Qnty"), 0, _
                            dtCost.Rows(0)("P_Cost"), 0, 0, 0, 0, 0)
            Next

            ' The detail table is saved with the first row's branch and store and the current
            ' time.
            POSBuissnes.Purchase.AddNew_MasterPurchase2(UserID, PointNumber, 1,
                                                           dtBranch.Rows(0)("BranchNo"),
                                                           dtProd.Rows(0)("StoreNo"),
                                                           1, 1, 1, 1, 1, 0, 0, 0, 0, 0, DT, 0,
                                                           "", 0, 0, Date.Now(), 0, Nothing)
            POSBuissnes.Purchase.UdapteValuep(dtProd.Rows(0)("StoreNo"))
        Next
        Btn_ItemsTrans.Visible = False
    End Sub

    Private Sub ItemSearchButton_Click(sender As Object, e As EventArgs) Handles btn_StripSearch.Click
        ' The search dialog is limited to the selected branch; the product is loaded only if the
        ' dialog reports isDoneAndSave.
        Dim frmsearchitem As New frm_SearchAboutItemByPartOfName("", False, cmbBranches.SelectedValue)
        frmsearchitem.ShowDialog()

        If frmsearchitem.isDoneAndSave Then
            txtP_Barcode.Text = frmsearchitem.sBarcode
            GetProductInformations(txtP_Barcode.Text, "", True)
        End If
    End Sub


    Private Sub Button7_Click(sender As Object, e As EventArgs)
        msgResult = MessageBox.Show(SharedFunction.ChangeMessages("Areyousureyouwanttodeletetheimage"),
            SharedFunction.ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1,
            MessageBoxOptions.RightAlign)
        ' Only Yes deletes the image held in txtDisplayScreenPathcc and imgDisplayScreen; the
        ' success message follows the delete call.
        If msgResult = MsgBoxResult.Yes Then
            DeleteTheImage(txtDisplayScreenPathcc, imgDisplayScreen)
            Dim frmmsg As New frm_Msg(SharedFunction.ChangeMessages("DeletedSuccessfully"), False, 0)
            frmmsg.ShowDialog()

        End If

    End Sub

    Private Sub ToolStripLabel3_Click(sender As Object, e As EventArgs)
        ' Unlike ItemSearchButton_Click, this search uses branch 1 and passes 0 rather than an
        ' empty string as the second argument of GetProductInformations.
        Using frmsearchitem As New frm_SearchAboutItemByPartOfName("", False, 1)
            frmsearchitem.ShowDialog()

            If frmsearchitem.isDoneAndSave Then
                txtP_Barcode.Text = frmsearchitem.sBarcode
                GetProductInformations(Trim(txtP_Barcode.Text), 0, True)


            End If
            frmsearchitem.Dispose()
        End Using

    End Sub
    Private Sub HideTabPage(ByVal tabPage As TabPage)
        ' Hiding removes the page from TabPages, so showing it again means adding it back.
        TabControlProducts.TabPages.Remove(tabPage)
    End Sub


    ''' <summary>
    ''' The labels act as running totals: each row reads the label with Val, adds to it and writes
    ''' it back formatted. For rows (cost 2, qty 3) and (cost 5, qty 1) the cost total is 2*3 + 5*1
    ''' = 11, with DBNull cost or quantity counted as 0.
    ''' </summary>
    Private Sub TotalCost()
        Dim sumCost As Double = 0.0
        lblTotalSalePrice.Text = "0.0"
        lblTotalSalePrice2.Text = "0.0"
        lblTotalProfit.Text = "0.0"
        lbQnty.Text = "0.0"
        Dim Counter As Integer = 0
        For i As Integer = 0 To dtCostProduct.Rows.Count - 1
            Counter += 1
            sumCost = sumCost + (IIf(IsDBNull(dtCostProduct.Rows(i)("P_Cost")), 0, dtCostProduct.Rows(i)("P_Cost")) * IIf(IsDBNull(dtCostProduct.Rows(i)("P_Current_Qnty")), 0, dtCostProduct.Rows(i)("P_Current_Qnty")))
            lblTotalSalePrice.Text = (Val(lblTotalSalePrice.Text) + Val(dtCostProduct.Rows(i)("PriceSale").ToString()) * Val(dtCostProduct.Rows(i)("P_Current_Qnty"))).ToString(FormatDecimals)
            lblTotalCoat.Text = sumCost.ToString(FormatDecimals)
            lblTotalSalePrice2.Text = (Val(lblTotalSalePrice2.Text) + Val(dtCostProduct.Rows(i)("PriceSale2").ToString()) * Val(dtCostProduct.Rows(i)("P_Current_Qnty"))).ToString(FormatDecimals)
            lbQnty.Text = Val(lbQnty.Text) + Val(dtCostProduct.Rows(i)("P_Current_Qnty").ToString())

            ' A zero quantity adds Totalprofit*0, so nothing; any other quantity adds Totalprofit
            ' unscaled. Totalprofit 12 with qty 0 adds 0, and with qty 4 adds 12.
            If Val(dtCostProduct.Rows(i)("P_Current_Qnty").ToString()) = "0" Then
                lblTotalProfit.Text = (Val(lblTotalProfit.Text) + Val(dtCostProduct.Rows(i)("Totalprofit").ToString()) * Val(dtCostProduct.Rows(i)("P_Current_Qnty"))).ToString(FormatDecimals)

            Else
                lblTotalProfit.Text = (Val(lblTotalProfit.Text) + Val(dtCostProduct.Rows(i)("Totalprofit").ToString())).ToString(FormatDecimals)

            End If
        Next

        ' Counter ends equal to the row count of dtCostProduct.
        lblCount.Text = Counter
    End Sub


    ''' <summary>
    ''' Looks among the parent MDI form's children for one with this Name. A match is set back to
    ''' the Normal window state when it has a minimize or maximize box, then activated, and True is
    ''' returned. No match, or any exception such as a missing parent, gives False.
    ''' </summary>
    Private Function IsLoaded(ByVal FormName As String) As Boolean
        Try
            IsLoaded = False
            For Each frm As Form In Me.ParentForm.MdiChildren
                If frm.Name = FormName Then
                    If frm.MinimizeBox Or frm.MaximizeBox Then frm.WindowState = FormWindowState.Normal
                    frm.Activate()
                    Return True
                End If
            Next
        Catch Exp As Exception
            IsLoaded = False
        End Try
    End Function


    ''' <summary>
    ''' Releases the COM reference and then forces a collection; exceptions are swallowed. Because
    ''' obj is ByVal, setting it to Nothing clears only the local parameter.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub


    ''' <summary>
    ''' Sums four inventory grid columns into labels to three decimals, using the labels as
    ''' accumulators. Rows 1.5 and 2.25 give "3.750". An exception leaves whatever totals were
    ''' reached.
    ''' </summary>
    Private Sub CalculateSumQtySum()
        Try
            lblCurr.Text = 0
            lblNewQty.Text = 0
            lblDiffrentQty.Text = 0
            lbl_CostT.Text = 0
            lblCountItems.Text = 0
            For i As Integer = 0 To gvInventoryProduct.Rows.Count - 1
                lblCurr.Text = (Val(lblCurr.Text) + Val(gvInventoryProduct.Rows(i).Cells("Col_JardCurrentQnty").Value)).ToString("0.000")
                lblNewQty.Text = (Val(lblNewQty.Text) + Val(gvInventoryProduct.Rows(i).Cells("Col_ActualQuantity").Value)).ToString("0.000")
                lblDiffrentQty.Text = (Val(lblDiffrentQty.Text) + Val(gvInventoryProduct.Rows(i).Cells("Col_differenceQuantity").Value)).ToString("0.000")
                lbl_CostT.Text = (Val(lbl_CostT.Text) + Val(gvInventoryProduct.Rows(i).Cells("Col_CostBalance").Value)).ToString("0.000")
            Next
            lblCountItems.Text = gvInventoryProduct.Rows.Count
        Catch ex As Exception

        End Try
    End Sub

    ' Getting the key pressed 
    Private Function GetAsciiCharacter(ByVal uVirtKey As Int32) As Char
        ' ToAscii uses the full 256-byte keyboard state so Shift and Caps Lock affect the
        ' translation. Only a result of 1, meaning exactly one character, is returned; any other
        ' result gives Nothing.
        Dim pbKeyState(255) As Byte
        GetKeyboardState(pbKeyState)
        Dim lpwTransKey(1) As Byte
        Dim r As Int32 = ToAscii(uVirtKey, 0, pbKeyState, lpwTransKey, 0)
        If r = 1 Then
            Return Convert.ToChar(lpwTransKey(0))
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Column names go into row 1 and data rows start at row 2, written one cell at a time through
    ''' Excel interop. Any existing file at the fixed path is deleted before SaveAs, and then the
    ''' workbook is closed and Excel quit.
    ''' </summary>
    Private Sub DatatableToExcel(ByVal dtTemp As DataTable)
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet

        oBook = oExcel.Workbooks.Add
        oSheet = oBook.ActiveSheet

        With oSheet
            Dim dt As DataTable = dtTemp
            Dim dc As DataColumn
            Dim dr As DataRow
            Dim colIndex As Integer = 0
            Dim rowIndex As Integer = 0

            For Each dc In dt.Columns
                colIndex = colIndex + 1
                ' Excel cell indices are 1-based, so colIndex is incremented before use.
                oExcel.Cells(1, colIndex) = dc.ColumnName
            Next

            For Each dr In dt.Rows
                rowIndex = rowIndex + 1
                colIndex = 0

                For Each dc In dt.Columns
                    colIndex = colIndex + 1
                    oExcel.Cells(rowIndex + 1, colIndex) = dr(dc.ColumnName)
                Next
            Next

            oSheet.Columns.AutoFit()
            Dim path As String = "D:\MassExecl.xls"

            If File.Exists(path) Then
                File.Delete(path)
            End If
            oBook.SaveAs(path)

            oBook.Close()
            oExcel.Quit()
        End With
    End Sub

    ''' <summary>
    ''' Acts only when setting 101 is False, serial entry is checked, the added quantity is above 0
    ''' and a barcode is present. A non-numeric quantity makes CDbl throw, and the empty Catch ends
    ''' the method silently.
    ''' </summary>
    Sub EnterSerialNo()
        Try


            arrSetting = POSBuissnes.programsettings.GetAllSettings(1, CompID, LocalBranchNo)

            If arrSetting(101) = False Then
                If CB_EnterSerial.Checked = True Then
                    If CDbl(txtAddQty.Text) > 0 Then
                        If txtP_Barcode.Text.Trim = "" Then Exit Sub
                        Dim arrTemp As New DataTable
                        arrTemp.Columns.Add("Prodect")
                        arrTemp.Columns.Add("SerialNumber")
                        ' Quotes are doubled so a barcode containing an apostrophe does not break
                        ' the DataTable filter expression.
                        Dim dr As DataRow() = serialArrFinal.Select("Prodect = '" & txtP_Barcode.Text.Replace("'", "''") & "'")
                        If dr.Length > 0 Then
                            For K = 0 To dr.Length - 1
                                arrTemp.Rows.Add(dr(K)(0), dr(K)(1))
                            Next
                        End If
                        Using frm As New Frm_Seiral(txtP_Barcode.Text, arrTemp)
                            frm.ProdectToSerial = txtP_Barcode.Text
                            If arrTemp.Rows.Count > 0 Then
                                ' With serials already held for this product, the dialog is given
                                ' quantity 0; otherwise it expects as many serials as the added
                                ' quantity.
                                frm.QtyVoutcher = 0
                            Else
                                frm.QtyVoutcher = Val(txtAddQty.Text)
                            End If
                            frm.ShowDialog()
                            ''حذف السريال
                            If frm.tran = 1 Then
                                ' Iterates backwards so RemoveAt does not shift rows that are
                                ' still to be visited.
                                For i = serialArrFinal.Rows.Count - 1 To 0 Step -1
                                    If serialArrFinal.Rows(i)("Prodect") = txtP_Barcode.Text Then serialArrFinal.Rows.RemoveAt(i)
                                Next
                                For i = 0 To frm.serialArrFinal.Rows.Count - 1
                                    serialArrFinal.Rows.Add(frm.serialArrFinal.Rows(i)(0), frm.serialArrFinal.Rows(i)(1))
                                Next
                            End If
                        End Using
                        Dim RestMaxID As Integer
                        ' Every serial move saved below uses the maximum invoice number returned
                        ' by Rest.GetMaxInvoiceNo.
                        RestMaxID = POSBuissnes.Rest.GetMaxInvoiceNo(CompID, LocalBranchNo)
                        For i = 0 To serialArrFinal.Rows.Count - 1
                            Dim Ser As New POSBuissnes.Serial
                            Ser.Prodect = serialArrFinal.Rows(i)("Prodect").ToString
                            Ser.SerialNumber = serialArrFinal.Rows(i)("SerialNumber").ToString
                            ' The Select Case only saves serials whose product equals the current
                            ' barcode; the Clear below then drops every collected serial, whatever
                            ' its product.
                            Select Case txtP_Barcode.Text

                                Case Ser.Prodect

                                    POSBuissnes.Serial.AddSerialMove(Ser.SerialNumber, "0", RestMaxID, "0", "0", Ser.Prodect)
                            End Select
                        Next
                        serialArrFinal.Rows.Clear()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub txtp_Price1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtp_Price1.GotFocus
        ' Selecting all text on focus lets typing replace the value; the other GotFocus handlers
        ' follow the same pattern.
        txtp_Price1.SelectAll()
    End Sub

    Private Sub cmbSubCatName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubCatName.GotFocus
        cmbSubCatName.SelectAll()
    End Sub

    Private Sub txtP_AName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtP_AName.GotFocus
        ' Calls ChangeLang with "Ar" under the Arabic interface while the Arabic name is edited;
        ' LostFocus always calls ChangeLang("En").
        If InterfaceLanguage = InterfaceArabic Then
            ChangeLang("Ar")
        Else
            ChangeLang("En")
        End If
        txtP_AName.SelectAll()
    End Sub

    Private Sub txtP_EDesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtP_EDesc.GotFocus
        txtP_EDesc.SelectAll()
    End Sub


    Private Sub cmbMainCatName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMainCatName.GotFocus
        cmbMainCatName.SelectAll()
    End Sub

    Private Sub txtP_AName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtP_AName.LostFocus
        ChangeLang("En")
        ' Copies the Arabic name into the English description only when it is empty, so typed
        ' English text is kept.
        If txtP_EDesc.Text = "" Then
            Dim txt As String = txtP_AName.Text
            txtP_EDesc.Text = txt
        End If
    End Sub

    Private Sub cmbSubCatName_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbSubCatName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the unit combo only when SkipControls is True.
            If SkipControls = True Then
                cmbUnitName.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works out what to load from the node level, matching the Tags written by the tree builder.
    ''' Level 0 selects the main category, level 1 selects the parent main and its subcategory, and
    ''' level 2 loads the product. AddBarcode_Arr is reset on every selection.
    ''' </summary>
    Private Sub TreeProduct_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeProduct.AfterSelect
        AddBarcode_Arr = New ArrayList
        If TreeProduct.SelectedNode.Level = 0 Then
            cmbMainCatName.SelectedValue = TreeProduct.SelectedNode.Tag
            ' The subcategory combo is refilled for the chosen main category before a subcategory
            ' value is assigned, so that value is in the list.
            FillSubCategoryCombo(cmbMainCatName.SelectedValue, cmbSubCatName, CompID, cmbBranches.SelectedValue, False)
            txtP_Barcode.Focus()
        ElseIf TreeProduct.SelectedNode.Level = 1 Then
            cmbMainCatName.SelectedValue = TreeProduct.SelectedNode.Parent.Tag
            FillSubCategoryCombo(cmbMainCatName.SelectedValue, cmbSubCatName, CompID, cmbBranches.SelectedValue, False)
            cmbSubCatName.SelectedValue = TreeProduct.SelectedNode.Tag
            txtP_Barcode.Focus()
        ElseIf TreeProduct.SelectedNode.Level = 2 Then
            ' The product is loaded by node Tag with barcode 0, and the loaded barcode and Arabic
            ' name are then remembered in LastBarcode and LastAName.
            GetProductInformations(0, TreeProduct.SelectedNode.Tag, False)
            LastBarcode = txtP_Barcode.Text
            LastAName = txtP_AName.Text
        Else
            ClearComponetns()
            cmbSubCatName.SelectedValue = TreeProduct.SelectedNode.Tag
            txtP_Barcode.Focus()
        End If
        ' Barcode printing is enabled only when txtP_No1 holds text after the selection has
        ' loaded.
        If txtP_No1.Text.Trim = "" Then
            btn_PrintBarcode2.Enabled = False
        Else
            btn_PrintBarcode2.Enabled = True
        End If
        txtP_Barcode.Focus()
    End Sub


End Class
