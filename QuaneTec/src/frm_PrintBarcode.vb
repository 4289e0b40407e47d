''' <summary>
''' Lets the user pick a product from a three-level tree (main category, subcategory, product) or
''' type its number, choose which fields appear on a barcode label, and print labels. On load,
''' fillPrintingSettings copies stored "T"/"F" flags into the checkboxes and radio buttons, and then
''' the tree is built. Selecting a product node, or leaving the number box, fills the number and
''' description through GetProductInformations, which decides whether the print button is enabled.
''' Printing writes every option back as "T"/"F", reloads the settings, then sends the text boxes to
''' the Crystal Report routine. btnExpendTree switches between a fully expanded tree built from
''' another product query and the default tree.
''' </summary>
Public Class frm_PrintBarcode
    Private NosdIndex As Integer = 0
    Private PrvLastNodeName As String
    Private PrvLastNodeParent As String
    Private GlLevel As String
    ''' <summary>
    ''' Flag strings from GetAllPrinterSettings; fillPrintingSettings reads indexes 0 to 9, so the
    ''' array needs at least ten elements.
    ''' </summary>
    Private arrSettings() As String
    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Private Sub frmProducts_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, MdiParent)
    End Sub
    Private Sub frmProducts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter behaves like Tab and moves focus to the next control in tab order.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub


    Private Sub frmProducts_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Settings load first so the checkboxes are already set when the company name and phone
        ' number are filled below. Changing Checked here also runs the CheckedChanged handlers,
        ' which fill or clear the same boxes.
        fillPrintingSettings()
        Call Load_TreeProducts()
        If CB_CompName.Checked Then txtCompanyName.Text = POSBuissnes.Product.selectCompnayName
        If CB_PhoneNo.Checked Then txtPhoneNo.Text = POSBuissnes.Product.selectCompnayPhoneNo


        ' With bSysIsAutoRepair set, the form is pinned to the top edge and keeps its horizontal
        ' position.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Location.X, 0)
        End If
        ChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' Builds the tree with one subcategory query per main category and one product query per
    ''' subcategory. For example, 2 main categories with 3 subcategories each give 2 roots, 6
    ''' level-1 nodes and products at level 2. AfterSelect depends on this depth, and every Tag
    ''' holds an ID as a string.
    ''' </summary>
    Private Sub Load_TreeProducts()
        Dim ds As DataSet
        Dim dsSub As DataSet
        Dim dsProduct As DataSet
        Dim idxMain, IdxSub, IdxProduct As Integer


        ' Clearing first means a rebuild from btnExpendTree does not duplicate nodes.
        TreeProduct.Nodes.Clear()


        ds = POSBuissnes.MainCategory.GetAll_MainCategoryInformations(CompID, LocalBranchNo)


        For idxMain = 0 To ds.Tables(0).Rows.Count - 1
            Dim NodeMain As TreeNode
            If InterfaceLanguage = InterfaceArabic Then
                NodeMain = New TreeNode(ds.Tables(0).Rows(idxMain)("Cat_ADesc").ToString)
            Else

                NodeMain = New TreeNode(ds.Tables(0).Rows(idxMain)("Cat_EDesc").ToString)
            End If
            NodeMain.Tag = ds.Tables(0).Rows(idxMain)("Cat_ID").ToString

            ' The subcategory query takes column 0 of the main row, while the node's Tag uses the
            ' named Cat_ID column.
            dsSub = POSBuissnes.SubCategory.GetSubCategoryInformations_ByMainCatID(ds.Tables(0).Rows(idxMain)(0).ToString, CompID, LocalBranchNo)


            For IdxSub = 0 To dsSub.Tables(0).Rows.Count - 1
                Dim NodeSub As TreeNode
                If InterfaceLanguage = InterfaceArabic Then
                    ' Subcategory text comes from column 1 for Arabic and column 2 otherwise; the
                    ' Tag holds column 0.
                    NodeSub = New TreeNode(dsSub.Tables(0).Rows(IdxSub)(1).ToString)
                Else

                    NodeSub = New TreeNode(dsSub.Tables(0).Rows(IdxSub)(2).ToString)
                End If

                NodeSub.Tag = dsSub.Tables(0).Rows(IdxSub)(0).ToString

                ' Products are looked up by both the main and sub IDs, so each product appears
                ' only under its own pair.
                dsProduct = POSBuissnes.Product.SelectTop1ProductInformations_ByDetailsID(ds.Tables(0).Rows(idxMain)(0).ToString, dsSub.Tables(0).Rows(IdxSub)(0).ToString, CompID, LocalBranchNo)


                For IdxProduct = 0 To dsProduct.Tables(0).Rows.Count - 1
                    Dim NodeProduct As TreeNode
                    If InterfaceLanguage = InterfaceArabic Then
                        ' Product text comes from column 3 for Arabic and column 21 otherwise. The
                        ' Tag, column 0, is the ID later passed to GetProductInformations.
                        NodeProduct = New TreeNode(dsProduct.Tables(0).Rows(IdxProduct)(3).ToString)
                    Else

                        NodeProduct = New TreeNode(dsProduct.Tables(0).Rows(IdxProduct)(21).ToString)
                    End If
                    NodeProduct.Tag = dsProduct.Tables(0).Rows(IdxProduct)(0).ToString
                    NodeSub.Nodes.Add(NodeProduct)
                Next
                NodeMain.Nodes.Add(NodeSub)
                ' This colour only lasts until the main node is added; the main node is then
                ' always set to Red.
                NodeMain.ForeColor = Color.BlueViolet
            Next
            TreeProduct.Nodes.Add(NodeMain)
            NodeMain.ForeColor = Color.Red
            ' Expand opens only the first level, so products stay collapsed until their
            ' subcategory is opened.
            NodeMain.Expand()
        Next
    End Sub


    ''' <summary>
    ''' With the number box empty, AfterSelect disables the print button.
    ''' </summary>
    Private Sub ClearComponetns()
        txtP_No1.Text = ""
        txtP_EDesc1.Text = ""
    End Sub

    Private Sub TreeProduct_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeProduct.AfterSelect
        ' Focus goes to the number box only briefly, because the handler ends by focusing the
        ' quantity box. Leaving the number box with text in it can raise its Validating handler,
        ' which looks up the product and prints.
        If TreeProduct.SelectedNode.Level = 0 Then
            txtP_No1.Focus()
        ElseIf TreeProduct.SelectedNode.Level = 1 Then
            txtP_No1.Focus()
        End If

        ' Only level-2 nodes are products; their Tag is the product ID, and the barcode argument
        ' is unused on this path.
        If TreeProduct.SelectedNode.Level = 2 Then
            Dim parentVal As Double = Val(TreeProduct.SelectedNode.Parent.Tag)
            Call GetProductInformations(0, TreeProduct.SelectedNode.Tag)
        Else
            ClearComponetns()
        End If

        ' Printing is enabled only while a product number is shown.
        If txtP_No1.Text.Trim = "" Then
            Btn_PrintBarcode.Enabled = False
        Else
            Btn_PrintBarcode.Enabled = True
        End If
        txtQtyPrint.Focus()
    End Sub


    ''' <summary>
    ''' Looks up by ID by default, or by barcode when IsBarcode is True. With zero rows, both text
    ''' boxes keep their previous values.
    ''' </summary>
    Private Sub GetProductInformations(ByVal PBarcode As String, ByVal PID As String, Optional ByVal IsBarcode As Boolean = False)
        Dim ds As DataSet
        If IsBarcode = False Then
            ds = POSBuissnes.Product.GetProductInformations_ByID(PID, CompID, LocalBranchNo)
        Else
            ds = POSBuissnes.Product.GetProductInformations_ByBarCode(PBarcode, CompID, LocalBranchNo)
        End If

        If ds.Tables(0).Rows.Count > 0 Then

            ' A DBNull description becomes "", which later makes the print handler return early.
            txtP_EDesc1.Text = IIf(IsDBNull(ds.Tables(0).Rows(0)("P_EDesc")), "", ds.Tables(0).Rows(0)("P_EDesc"))
            ' After a barcode lookup, the number box is replaced with the product's P_Id.
            txtP_No1.Text = ds.Tables(0).Rows(0)("P_Id")
            If txtP_No1.Text = "" Then
                Btn_PrintBarcode.Enabled = False
            Else
                Btn_PrintBarcode.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches the parent's MDI children by Name, restores the window state if the form has a
    ''' minimize or maximize box, activates it and returns True. Any exception during the search
    ''' returns False.
    ''' </summary>
    Private Function IsLoaded(ByVal FormName As String) As Boolean
        Try
            IsLoaded = False
            Dim frm As Form
            For Each frm In Me.ParentForm.MdiChildren
                If frm.Name = FormName Then
                    If frm.MinimizeBox Or frm.MaximizeBox Then
                        frm.WindowState = FormWindowState.Normal
                    End If
                    frm.Activate()
                    IsLoaded = True
                    Exit For
                End If
            Next
        Catch ex As Exception

            IsLoaded = False
        End Try
    End Function


    ''' <summary>
    ''' Each index maps to one control: 0 company, 1 barcode, 2 code, 3 phone, 4 notes, 5
    ''' print-on-save, 6 price, 7 item name, 8 A10, 9 A4. "T" checks the control, "F" unchecks it,
    ''' and any other value leaves it as it was.
    ''' </summary>
    Public Sub fillPrintingSettings()
        arrSettings = POSBuissnes.Product.GetAllPrinterSettings()

        If arrSettings(0).ToString() = "T" Then
            CB_CompName.Checked = True
        ElseIf arrSettings(0).ToString() = "F" Then
            CB_CompName.Checked = False
        End If

        If arrSettings(1).ToString() = "T" Then
            CB_Barcode.Checked = True
        ElseIf arrSettings(1).ToString() = "F" Then
            CB_Barcode.Checked = False
        End If

        If arrSettings(2).ToString() = "T" Then
            CB_Code.Checked = True
        ElseIf arrSettings(2).ToString() = "F" Then
            CB_Code.Checked = False
        End If

        If arrSettings(3).ToString() = "T" Then
            CB_PhoneNo.Checked = True
        ElseIf arrSettings(3).ToString() = "F" Then
            CB_PhoneNo.Checked = False
        End If

        If arrSettings(4).ToString() = "T" Then
            CB_Notes.Checked = True
        ElseIf arrSettings(4).ToString() = "F" Then
            CB_Notes.Checked = False
        End If

        If arrSettings(5).ToString() = "T" Then
            CB_PrintOnSave.Checked = True
        ElseIf arrSettings(5).ToString() = "F" Then
            CB_PrintOnSave.Checked = False
        End If

        If arrSettings(6).ToString() = "T" Then
            CB_Price.Checked = True
        ElseIf arrSettings(6).ToString() = "F" Then
            CB_Price.Checked = False
        End If

        If arrSettings(7).ToString() = "T" Then
            CB_ItemName.Checked = True
        ElseIf arrSettings(7).ToString() = "F" Then
            CB_ItemName.Checked = False
        End If

        ' Only "T" acts for the paper sizes. If both index 8 and index 9 are "T", index 9 runs
        ' last and A4 ends up selected.
        If arrSettings(8).ToString() = "T" Then
            rbA10.Checked = True
            rbA4.Checked = False
        End If

        If arrSettings(9).ToString() = "T" Then
            rbA4.Checked = True
            rbA10.Checked = False
        End If
    End Sub

    Private Sub btnPrintBarcode_Click(sender As System.Object, e As System.EventArgs) Handles Btn_PrintBarcode.Click
        ' An empty description means no product is loaded, so nothing is saved or printed.
        If txtP_EDesc1.Text = "" Then
            Exit Sub
        End If

        Dim Printcompany As String
        ' Checked is Boolean, so the ElseIf branch covers every remaining case and each flag
        ' always ends up as "T" or "F".
        If CB_CompName.Checked Then
            Printcompany = "T"
        ElseIf CB_CompName.Checked = False Then
            Printcompany = "F"
        End If


        Dim PrintBarcode As String
        If CB_Barcode.Checked Then
            PrintBarcode = "T"
        ElseIf CB_Barcode.Checked = False Then
            PrintBarcode = "F"
        End If

        Dim PrintCode As String
        If CB_Code.Checked Then
            PrintCode = "T"
        ElseIf CB_Code.Checked = False Then
            PrintCode = "F"
        End If

        Dim PrintPhoneNo As String
        If CB_PhoneNo.Checked Then
            PrintPhoneNo = "T"
        ElseIf CB_PhoneNo.Checked = False Then
            PrintPhoneNo = "F"
        End If

        Dim PrintNote As String
        If CB_Notes.Checked Then
            PrintNote = "T"
        ElseIf CB_Notes.Checked = False Then
            PrintNote = "F"
        End If

        Dim Print As String
        If CB_PrintOnSave.Checked Then
            Print = "T"
        ElseIf CB_PrintOnSave.Checked = False Then
            Print = "F"
        End If

        Dim PrintPrice As String
        If CB_Price.Checked Then
            PrintPrice = "T"
        ElseIf CB_Price.Checked = False Then
            PrintPrice = "F"
        End If

        Dim PrintName As String
        If CB_ItemName.Checked Then
            PrintName = "T"
        ElseIf CB_ItemName.Checked = False Then
            PrintName = "F"
        End If

        Dim A10 As String
        If rbA10.Checked Then
            A10 = "T"
        ElseIf rbA10.Checked = False Then
            A10 = "F"
        End If

        Dim A4 As String
        If rbA4.Checked Then
            A4 = "T"
        ElseIf rbA4.Checked = False Then
            A4 = "F"
        End If

        ' Each option is stored through its own call; the two paper sizes are saved as the states
        ' of their radio buttons.
        POSBuissnes.Product.printCompanyOnLabel(Printcompany)
        POSBuissnes.Product.printCodeOnLabel(PrintCode)
        POSBuissnes.Product.printBarcodeOnLabel(PrintBarcode)
        POSBuissnes.Product.printPhoneNoOnLabel(PrintPhoneNo)
        POSBuissnes.Product.printNoteOnLabel(PrintNote)
        POSBuissnes.Product.printPriceOnLabel(PrintPrice)
        POSBuissnes.Product.printProductNameOnLabel(PrintName)
        POSBuissnes.Product.printPrintOnSaveOnLabel(Print)
        POSBuissnes.Product.PrinterNameA10(A10)
        POSBuissnes.Product.PrinterNameA4(A4)

        ' Reloading makes the controls show exactly what was stored before printing.
        fillPrintingSettings()

        ' The quantity is passed as text, and the length of the product number is passed as its
        ' own argument.
        POSBuissnes.PrintCrystalReport.ProductBarcodeCR(txtP_No1.Text, txtCompanyName.Text, txtPhoneNo.Text, txtNote.Text, txtQtyPrint.Text, txtP_No1.Text.Length, CompID, LocalBranchNo)

    End Sub

    Private Sub cbPrintCompany_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_CompName.CheckedChanged

        ' Unchecking disables and empties the company box. Rechecking reloads the stored name,
        ' which overwrites any typed edit.
        If CB_CompName.Checked = False Then
            txtCompanyName.Enabled = False
            txtCompanyName.Clear()
        ElseIf CB_CompName.Checked Then
            txtCompanyName.Enabled = True
            txtCompanyName.Text = POSBuissnes.Product.selectCompnayName
        End If
    End Sub

    Private Sub cbPrintPhoneNo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_PhoneNo.CheckedChanged

        ' Same pattern as the company option: unchecking clears the phone box, and rechecking
        ' reloads the stored number.
        If CB_PhoneNo.Checked = False Then
            txtPhoneNo.Enabled = False
            txtPhoneNo.Clear()
        ElseIf CB_PhoneNo.Checked Then
            txtPhoneNo.Enabled = True
            txtPhoneNo.Text = POSBuissnes.Product.selectCompnayPhoneNo
        End If
    End Sub

    Private Sub cbPrintNote_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CB_Notes.CheckedChanged

        ' Unlike company and phone, rechecking notes only re-enables the box and does not restore
        ' earlier text.
        If CB_Notes.Checked = False Then
            txtNote.Enabled = False
            txtNote.Clear()
        ElseIf CB_Notes.Checked Then
            txtNote.Enabled = True
        End If
    End Sub

    Private Sub txtQtyPrint_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtyPrint.KeyPress
        ' Keystrokes in the quantity box are filtered by numeric_ using ValidType.Number.
        numeric_(txtQtyPrint, e, ValidType.Number)
    End Sub

    Private Sub txtP_No1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtP_No1.TextChanged

    End Sub

    Private Sub txtP_No1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtP_No1.Validating

        ' With a non-empty number, the description is cleared, the text is looked up as a barcode,
        ' and printing runs at once. An unknown barcode leaves the description empty, so the print
        ' handler exits without printing.
        If Trim(txtP_No1.Text) <> "" Then
            txtP_EDesc1.Text = ""
            Call GetProductInformations(Trim(txtP_No1.Text), 0, True)
            btnPrintBarcode_Click(sender, e)

        End If
    End Sub

    Private Sub btnExpendTree_Click(sender As System.Object, e As System.EventArgs) Handles btnExpendTree.Click
        ' "+" rebuilds the tree with a different product query and opens every level, then shows
        ' "-". "-" restores the default tree through Load_TreeProducts and shows "+". Either
        ' rebuild clears the current selection.
        If btnExpendTree.Text = "+" Then

            Dim ds As DataSet
            Dim dsSub As DataSet
            Dim dsProduct As DataSet
            Dim idxMain, IdxSub, IdxProduct As Integer

            TreeProduct.Nodes.Clear()

            ds = POSBuissnes.MainCategory.GetAll_MainCategoryInformations(CompID, LocalBranchNo)

            For idxMain = 0 To ds.Tables(0).Rows.Count - 1
                Dim NodeMain As TreeNode
                If InterfaceLanguage = InterfaceArabic Then
                    NodeMain = New TreeNode(ds.Tables(0).Rows(idxMain)("Cat_ADesc").ToString)
                Else

                    NodeMain = New TreeNode(ds.Tables(0).Rows(idxMain)("Cat_EDesc").ToString)
                End If
                NodeMain.Tag = ds.Tables(0).Rows(idxMain)("Cat_ID").ToString

                dsSub = POSBuissnes.SubCategory.GetSubCategoryInformations_ByMainCatID(ds.Tables(0).Rows(idxMain)(0).ToString, CompID, LocalBranchNo)


                For IdxSub = 0 To dsSub.Tables(0).Rows.Count - 1
                    Dim NodeSub As TreeNode
                    If InterfaceLanguage = InterfaceArabic Then
                        NodeSub = New TreeNode(dsSub.Tables(0).Rows(IdxSub)(1).ToString)
                    Else

                        NodeSub = New TreeNode(dsSub.Tables(0).Rows(IdxSub)(2).ToString)
                    End If

                    NodeSub.Tag = dsSub.Tables(0).Rows(IdxSub)(0).ToString

                    ' This query differs from the one Load_TreeProducts uses, so the two trees can
                    ' list different products.
                    dsProduct = POSBuissnes.Product.GetProductInformations_ByDetailsID(ds.Tables(0).Rows(idxMain)(0).ToString, dsSub.Tables(0).Rows(IdxSub)(0).ToString, CompID, LocalBranchNo)


                    For IdxProduct = 0 To dsProduct.Tables(0).Rows.Count - 1
                        Dim NodeProduct As TreeNode
                        If InterfaceLanguage = InterfaceArabic Then
                            NodeProduct = New TreeNode(dsProduct.Tables(0).Rows(IdxProduct)(3).ToString)
                        Else

                            NodeProduct = New TreeNode(dsProduct.Tables(0).Rows(IdxProduct)(21).ToString)
                        End If
                        NodeProduct.Tag = dsProduct.Tables(0).Rows(IdxProduct)(0).ToString
                        NodeSub.Nodes.Add(NodeProduct)
                    Next
                    NodeMain.Nodes.Add(NodeSub)
                    NodeMain.ForeColor = Color.BlueViolet
                Next
                TreeProduct.Nodes.Add(NodeMain)
                NodeMain.ForeColor = Color.Red
                ' ExpandAll opens subcategories and products alike, unlike Expand in the default
                ' tree.
                NodeMain.ExpandAll()
            Next
            btnExpendTree.Text = "-"
        Else
            Load_TreeProducts()
            btnExpendTree.Text = "+"
        End If
    End Sub
End Class
