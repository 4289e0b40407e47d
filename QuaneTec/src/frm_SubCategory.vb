' Maintains point-of-sale subcategories per branch. A tree lists each main category with its
' subcategories, and picking a node or typing a number loads that record into the editing
' controls. Records are added, updated or deleted through the POSBuissnes SubCategory,
' MainCategory, Product and Branchs calls. The Opr field carries the mode from the New or Update
' button to SaveRecordChanges, and EnableControls/DisableControls switch between the editing state
' and the browsing state. Images are copied into an Images folder under the parent of the current
' directory, and only the file name is stored; the full path is rebuilt whenever an image is
' shown.
Imports POSBuissnes

Public Class frm_SubCategory
    ''' <summary>
    ''' Edit mode read by SaveRecordChanges: btnNew_Click sets 1 (add), btnUpdate_Click sets 2
    ''' (update), and any other value makes a save do nothing. Nothing here resets it after a save.
    ''' </summary>
    Private Opr As Integer
    Dim mypath As New System.IO.DirectoryInfo(System.IO.Path.Combine(Environment.CurrentDirectory, ".."))

    Public Sub New()
        ChangeLayoutLanguage()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmSubCategory_Load(sender As Object, e As EventArgs) Handles Me.Load
        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)

        ' The branch must be selected before the tree and main-category combo are filled, because
        ' both read cmbBranches.SelectedValue.
        fillBranches(cmbBranches, CompID, LocalBranchNo, lbl_BranchD)
        cmbBranches.SelectedValue = LocalBranchNo
        Load_TreeCategories()

        FillMainCategoryCombo(cmbMainCat, cmbBranches.SelectedValue)
        FillAllPrinters()
        ' Leaves no main category chosen, which Validation rejects until the user picks one or
        ' selects a tree node.
        cmbMainCat.SelectedIndex = -1
        DisableControls()
        ' The form is placed at the top edge, keeping its X position, when bSysIsAutoRepair is
        ' set, and at the top-left corner otherwise; StartPosition is switched back to
        ' CenterParent afterwards.
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        Else
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(0, 0)
        End If

        Me.StartPosition = FormStartPosition.CenterParent
    End Sub
    ''' <summary>
    ''' Runs only when the first branch entry is selected. It looks the typed number up across
    ''' branches, and if any rows come back it asks Yes/No, listing the branches in the message.
    ''' Each name is prepended: rows for A then B give "B - A - ". Answering No clears txtSubCatNo
    ''' and returns False; Yes, no rows, or another branch entry return True.
    ''' </summary>
    Private Function CheckSubCategory() As Boolean
        Dim Result As Boolean = True
        If cmbBranches.SelectedIndex = 0 Then

            Dim dtMainCategory As New System.Data.DataTable
            Dim Msg As String
            dtMainCategory = SubCategory.Check_SubCategoryByID(CompID, Trim(txtSubCatNo.Text))

            If dtMainCategory.Rows.Count <> 0 Then
                Dim SelectedBranch As String
                Msg = ChangeMessages("ThisMainCatUsedBefore")
                SelectedBranch = ""

                For index = 0 To dtMainCategory.Rows.Count - 1 Step 1
                    SelectedBranch = dtMainCategory.Rows(index)("BranchNameAr") & " - " & SelectedBranch
                Next

                Dim result1 As DialogResult
                result1 = MessageBox.Show(Msg & "(" & SelectedBranch & ")", "Confirmation", MessageBoxButtons.YesNo)
                If result1 = DialogResult.Yes Then
                Else
                    txtSubCatNo.Text = ""
                    Result = False
                End If

            End If
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Loads the record for the number currently in txtSubCatNo and branch, leaving the inputs
    ''' disabled and the buttons in the existing-record state (Save off, Update/Delete on). Nothing
    ''' changes when no row is found.
    ''' </summary>
    Private Sub Filldata(ByVal ID As Integer)
        Dim dt As DataSet
        dt = SubCategory.GetSubCategoryInformationsNew_ByID(Val(txtSubCatNo.Text), CompID, cmbBranches.SelectedValue)
        If dt.Tables(0).Rows.Count > 0 Then
            DisableControls()
            cmbMainCat.SelectedValue = dt.Tables(0).Rows(0)("Cat_No")
            txtSubCatNo.Text = CStr(dt.Tables(0).Rows(0)("Sub_Cat_ID"))
            txtSubCatNo.Tag = dt.Tables(0).Rows(0)("Sub_Cat_ID")
            txtSubCatADesc.Text = dt.Tables(0).Rows(0)("Sub_Cat_ADesc")
            ' Set after the Arabic text on purpose: txtSubCatADesc_TextChanged copies the Arabic
            ' text into this box, so this assignment restores the stored English value.
            txtSubCatEDesc.Text = dt.Tables(0).Rows(0)("Sub_Cat_EDesc")
            txtLogoPath.Text = dt.Tables(0).Rows(0)("Sub_Cat_Image")
            If Not IsDBNull(dt.Tables(0).Rows(0)("Sub_Cat_Image")) Or Trim(dt.Tables(0).Rows(0)("Sub_Cat_Image")) <> "" Then
                Try
                    imgSubCat.Image = Image.FromFile(mypath.FullName & "\Images\" & dt.Tables(0).Rows(0)("Sub_Cat_Image"))
                Catch ex As Exception
                    imgSubCat.Image = Nothing
                End Try
            Else
                imgSubCat.Image = Nothing
            End If


            ' Here the stored printer value is used as a list position, where 0 is the "Select
            ' Printer" row. FillShortGroupCat instead matches the same column against
            ' PrinterNameValue.
            If IsDBNull(dt.Tables(0).Rows(0)("Sub_Cat_Printer")) Then
                cmbPrinter.SelectedIndex = 0
            Else
                cmbPrinter.SelectedIndex = dt.Tables(0).Rows(0)("Sub_Cat_Printer")
            End If
            If IsDBNull(dt.Tables(0).Rows(0)("Secondary_Printer")) Then
                cmbSecondaryPrinter.SelectedIndex = 0
            Else
                cmbSecondaryPrinter.SelectedIndex = dt.Tables(0).Rows(0)("Secondary_Printer")
            End If
            CB_IsCombo.Checked = dt.Tables(0).Rows(0)("IsCombo")
            btn_StripSave.Enabled = False
            btn_StripDelete.Enabled = True
            btn_StripUpdate.Enabled = True
            btn_StripNew.Enabled = True
            btn_StripRefresh.Enabled = True
            btn_StripExit.Enabled = True

        End If
    End Sub
    Private Sub frmSubCategory_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub frmSubCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

    End Sub
    ''' <summary>
    ''' Fills cmbPrinter from the installed printers, putting a "Select Printer" row with value "-1"
    ''' first. Each printer is reduced to the part after its last backslash, so "\\srv\Kitchen"
    ''' becomes "Kitchen" and a local "Kitchen" stays as it is. cmbSecondaryPrinter is filled from
    ''' the Screens table the same way, with its own "-1" placeholder row.
    ''' </summary>
    Private Sub FillAllPrinters()

        Dim index As Integer = -1
        Dim dtPrinter As New System.Data.DataTable
        dtPrinter.Columns.Add("PrinterNameTex", GetType(String))
        dtPrinter.Columns.Add("PrinterNameValue", GetType(String))
        dtPrinter.Rows.Add("Select Printer", "-1")


        For Each printer As String In Drawing.Printing.PrinterSettings.InstalledPrinters
            Dim Data As Array
            Dim Last_Printer As String
            Data = Split(printer, "\")
            ' A split length of 1 means the name has no backslash, so the whole name is kept.
            If Data.Length - 1 = 0 Then
                cmbPrinter.Items.Add(printer)
                dtPrinter.Rows.Add(printer, printer)
            Else
                Last_Printer = Data(Data.Length - 1)
                cmbPrinter.Items.Add(Last_Printer)
                dtPrinter.Rows.Add(Last_Printer, Last_Printer)
            End If

        Next
        ' Binding a DataSource takes over from the Items added in the loop, so the DataTable rows
        ' are what the combo shows and returns.
        cmbPrinter.DataSource = dtPrinter
        cmbPrinter.DisplayMember = "PrinterNameTex"
        cmbPrinter.ValueMember = "PrinterNameValue"

        Dim dtScreens As New System.Data.DataTable
        dtScreens.Columns.Add("ScreenDesc", GetType(String))
        dtScreens.Columns.Add("ScreenNo", GetType(String))
        dtScreens.Rows.Add("Select Screen", "-1")
        Dim dtAllScrrens As New System.Data.DataTable
        dtAllScrrens = ScreensSettings.GetScrrensSettings("SELECT ScreenDesc,ScreenNo FROM Screens")

        If dtAllScrrens.Rows.Count > 0 Then
            For index = 0 To dtAllScrrens.Rows.Count - 1 Step 1

                dtScreens.NewRow()
                dtScreens.Rows.Add(dtAllScrrens.Rows(index)("ScreenDesc").ToString, dtAllScrrens.Rows(index)("ScreenNo").ToString)
            Next
        End If

        cmbSecondaryPrinter.DataSource = dtScreens
        cmbSecondaryPrinter.DisplayMember = "ScreenDesc"
        cmbSecondaryPrinter.ValueMember = "ScreenNo"
    End Sub

    ''' <summary>
    ''' Looks through the MDI children for a form with this Name, restores it to Normal if it has a
    ''' minimize or maximize box, activates it and returns True. When no match is found, or any
    ''' exception is thrown while searching, it returns False.
    ''' </summary>
    Private Function IsLoaded(ByVal FormName As String) As Boolean
        Try
            IsLoaded = False
            For Each frm As Form In Me.ParentForm.MdiChildren

                If Not frm.Name = FormName Then Continue For
                If frm.MinimizeBox = True Or frm.MaximizeBox = True Then
                    frm.WindowState = FormWindowState.Normal
                End If
                frm.Activate()
                IsLoaded = True
                Exit For

            Next
        Catch ex As Exception
            IsLoaded = False
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the tree for the selected branch. Each main category becomes a root node (column 1
    ''' as text, column 0 ID in Tag), and one subcategory query per main category adds its children.
    ''' Level 0 versus level 1 is what TreeSubCategory_AfterSelect and btnDelete_Click use to tell
    ''' main categories from subcategories.
    ''' </summary>
    Private Sub Load_TreeCategories()
        Me.TreeSubCategory.Nodes.Clear()
        ClearComponetns()
        Dim ds As DataSet
        Dim ds2 As DataSet
        ds = POSBuissnes.MainCategory.GetAll_MainCategoryInformations(CompID, cmbBranches.SelectedValue)
        For i = 0 To ds.Tables(0).Rows.Count - 1

            Dim n1 As New TreeNode(ds.Tables(0).Rows(i)(1).ToString())
            n1.Tag = ds.Tables(0).Rows(i)(0).ToString()
            ds2 = POSBuissnes.SubCategory.SelectSubCategoryInformations_ByMainCatID_FormSubCat(ds.Tables(0).Rows(i)(0).ToString(), CompID, cmbBranches.SelectedValue)


            For b = 0 To ds2.Tables(0).Rows.Count - 1

                Dim n2 As TreeNode
                ' Child text comes from column 1 when the interface is Arabic and column 2
                ' otherwise; the Tag holds the subcategory ID from column 0 in both cases.
                If InterfaceLanguage = InterfaceArabic Then
                    n2 = New TreeNode(ds2.Tables(0).Rows(b)(1).ToString())
                Else
                    n2 = New TreeNode(ds2.Tables(0).Rows(b)(2).ToString())
                End If
                n2.Tag = ds2.Tables(0).Rows(b)(0).ToString()
                n1.Nodes.Add(n2)
            Next
            Me.TreeSubCategory.Nodes.Add(n1)
            n1.ForeColor = Color.Red
        Next i

    End Sub

    ''' <summary>
    ''' Loads the subcategory whose ID is the selected tree node's Tag, for the current branch, into
    ''' the editing controls.
    ''' </summary>
    Private Sub FillShortGroupCat(ByVal SG_ID As Integer, ByVal ID As Integer)
        Dim dt As DataSet
        dt = POSBuissnes.SubCategory.GetSubCategoryInformationsNew_ByID(TreeSubCategory.SelectedNode.Tag, CompID, cmbBranches.SelectedValue)
        If dt.Tables(0).Rows.Count > 0 Then
            cmbMainCat.SelectedValue = dt.Tables(0).Rows(0)("Cat_No")
            txtSubCatNo.Text = CStr(dt.Tables(0).Rows(0)("Sub_Cat_ID"))
            txtSubCatNo.Tag = dt.Tables(0).Rows(0)("Sub_Cat_ID")
            txtSubCatADesc.Text = dt.Tables(0).Rows(0)("Sub_Cat_ADesc")
            txtSubCatEDesc.Text = dt.Tables(0).Rows(0)("Sub_Cat_EDesc")
            If Not dt.Tables(0).Rows(0)("Sub_Cat_Image").Equals(DBNull.Value) Then
                txtLogoPath.Text = dt.Tables(0).Rows(0)("Sub_Cat_Image")
            Else
                txtLogoPath.Text = ""
            End If
            ' The printer, screen, flag and button updates are nested inside this check, so a
            ' record whose image column is null leaves those controls as they were.
            If Not IsDBNull(dt.Tables(0).Rows(0)("Sub_Cat_Image")) Then
                If Trim(dt.Tables(0).Rows(0)("Sub_Cat_Image")) <> "" Then
                    Try
                        imgSubCat.Image = Image.FromFile(mypath.FullName & "\Images\" & dt.Tables(0).Rows(0)("Sub_Cat_Image"))
                    Catch ex As Exception
                        imgSubCat.Image = Nothing
                    End Try

                Else
                    imgSubCat.Image = Nothing
                End If

                ' SelectedValue matches against the bound value columns. A stored value with no
                ' matching row leaves SelectedIndex at -1, which the checks below turn into the
                ' placeholder row 0.
                cmbPrinter.SelectedValue = dt.Tables(0).Rows(0)("Sub_Cat_Printer")
                cmbSecondaryPrinter.SelectedValue = dt.Tables(0).Rows(0)("Secondary_Printer")
                CB_IsCombo.Checked = dt.Tables(0).Rows(0)("IsCombo")
                CB_SaleScreenIsVisible.Checked = dt.Tables(0).Rows(0)("IsVisible")
                CB_ShowInPurchases.Checked = dt.Tables(0).Rows(0)("IsVisibleInPurchases")
                btn_StripSave.Enabled = False
                btn_StripDelete.Enabled = True
                btn_StripUpdate.Enabled = True
                btn_StripExit.Enabled = True
                btn_StripNew.Enabled = True
                If cmbSecondaryPrinter.SelectedIndex = -1 Then
                    cmbSecondaryPrinter.SelectedIndex = 0
                End If
                If cmbPrinter.SelectedIndex = -1 Then
                    cmbPrinter.SelectedIndex = 0
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' A root node clears the inputs and shows its main category in cmbMainCat; a child node loads
    ''' that subcategory. Both read the node's Tag through Val, so a non-numeric tag gives 0.
    ''' </summary>
    Private Sub TreeSubCategory_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeSubCategory.AfterSelect
        If TreeSubCategory.SelectedNode.Level = 0 Then
            ClearComponetns()
            txtSubCatNo.Text = ""
            cmbMainCat.SelectedValue = Val(TreeSubCategory.SelectedNode.Tag)
            DisableControls()
        End If

        If TreeSubCategory.SelectedNode.Level = 1 Then
            Dim parentTag As Double = Val(TreeSubCategory.SelectedNode.Parent.Tag)
            FillShortGroupCat(Val(parentTag), Val(TreeSubCategory.SelectedNode.Tag))
        End If
    End Sub

    ''' <summary>
    ''' Switches to add mode and proposes the next number as last serial + 1 for the branch: a last
    ''' serial of 12 gives 13, and an empty or non-numeric result gives 1. ClearComponetns disables
    ''' the two visibility checkboxes, so they are re-enabled and checked afterwards.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1

        EnableControls()

        txtSubCatNo.Clear()
        ClearComponetns()
        txtSubCatNo.Enabled = True
        txtSubCatADesc.Focus()
        txtSubCatNo.Text = (Val(SubCategory.GetLastSrl_SubCategory(CompID, cmbBranches.SelectedValue)) + 1)
        txtSubCatNo.SelectAll()
        CB_SaleScreenIsVisible.Enabled = True
        CB_ShowInPurchases.Enabled = True
        CB_SaleScreenIsVisible.Checked = True
        CB_ShowInPurchases.Checked = True
    End Sub

    ''' <summary>
    ''' Update mode keeps the loaded number locked, so the save modifies the record already shown.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2 'modification operation
        EnableControls()
        txtSubCatNo.Enabled = False
        txtSubCatADesc.Focus()
    End Sub

    ''' <summary>
    ''' Acts only when a subcategory node is selected, and deletes by the number in txtSubCatNo
    ''' rather than by the node's Tag. Number 1 is refused, and so is any subcategory that
    ''' SelectProdectBycat reports as still having products.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        If TreeSubCategory.SelectedNode.Level = 1 Then
            If Val(txtSubCatNo.Text) = 1 Then
                Dim frmN1 As New frm_Msg(ChangeMessages("Contbedeletedsubcategory"), False, 0)
                frmN1.ShowDialog()
            Else
                Dim dtFormProduct As New System.Data.DataTable
                dtFormProduct = POSBuissnes.Product.SelectProdectBycat(Val(txtSubCatNo.Text), CompID, cmbBranches.SelectedValue)
                If dtFormProduct.Rows.Count > 0 Then
                    Dim frmC As New frm_Msg(ChangeMessages("ContbedeletedsubcategoryThissubgroupcontainsmaterials"), False, 0)
                    frmC.ShowDialog()
                Else
                    POSBuissnes.SubCategory.RemoveSubCategory(Val(txtSubCatNo.Text), CompID, cmbBranches.SelectedValue)
                    Dim frmN As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                    frmN.ShowDialog()
                    ClearComponetns()
                    DisableControls()
                    Load_TreeCategories()
                End If
            End If
        End If

        ' Runs on every path, including refusals and a main-category node, so the number box is
        ' empty after any Delete click.
        txtSubCatNo.Clear()

    End Sub

    ''' <summary>
    ''' After saving, both visibility checkboxes are unchecked, and cmbMainCat is set from the
    ''' selected node's Tag when a node is selected.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click

        SaveRecordChanges()
        CB_SaleScreenIsVisible.Checked = False
        CB_ShowInPurchases.Checked = False
        If Not IsNothing(TreeSubCategory.SelectedNode) Then
            cmbMainCat.SelectedValue = Val(TreeSubCategory.SelectedNode.Tag)
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        txtSubCatNo.Clear()

        ClearComponetns()
        Load_TreeCategories()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles ll_MainCategory.LinkClicked
        If IsLoaded("frmMainCategory") = False Then
            Dim New_frm As New frm_MainCategory
            New_frm.MdiParent = Me.MdiParent
            New_frm.Show()

        End If
    End Sub

    Private Sub SaveRecordChanges()
        If (Opr = 1) Then
            AddNewRecord()
        ElseIf (Opr = 2) Then
            UpdateRecord()
        End If
    End Sub

    Private Sub ShowMessage(ByVal MsgText As String)

        Dim frm As New frm_Msg(ChangeMessages(MsgText), False, 0)
        frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Validation returns True on bad input, which aborts the add. The SubCategory object is built
    ''' once; when the first branch entry is selected, its _BranchID is changed and it is saved once
    ''' for each branch, so result holds the return code of the last branch saved.
    ''' </summary>
    Private Sub AddNewRecord()
        If Validation() Then Exit Sub

        Dim result As Integer
        Dim SubCategoryNew = New POSBuissnes.SubCategory(Val(txtSubCatNo.Text), txtSubCatADesc.Text, txtSubCatEDesc.Text, cmbMainCat.SelectedValue, txtLogoPath.Text, CStr(cmbPrinter.SelectedValue), CStr(cmbSecondaryPrinter.SelectedValue), CB_IsCombo.Checked, Val(cmbMainCat.SelectedValue), CB_SaleScreenIsVisible.Checked, CB_ShowInPurchases.Checked, CompID, cmbBranches.SelectedValue)
        If CheckSubCategory() = True Then

            If cmbBranches.SelectedIndex = 0 Then
                Dim dtBranchs As New System.Data.DataTable
                dtBranchs = POSBuissnes.Branchs.GetAll_BranchsInformations(CompID)
                For index = 0 To dtBranchs.Rows.Count - 1 Step 1
                    SubCategoryNew._BranchID = dtBranchs.Rows(index)("BranchNo")
                    result = SubCategoryNew.SaveSubCategory()
                Next
            Else
                result = SubCategoryNew.SaveSubCategory()
            End If
        Else
            ' A declined duplicate reloads the tree, which also clears the inputs, and leaves the
            ' form in edit mode.
            Load_TreeCategories()
            Exit Sub
        End If


        ' Return codes: 0 saved, -1 name already used, 1 failed. Any other value shows no message
        ' but still resets the form.
        If result = 0 Then
            ShowMessage("SaveComplitedSuccesfully")

        ElseIf result = -1 Then
            ShowMessage("WorningThisNameAlreadyUsed")
        ElseIf result = 1 Then
            ShowMessage("SaveDoesnotComplitedSuccesfully")
        End If
        DisableControls()
        ClearComponetns()
        txtSubCatNo.Clear()
    End Sub
    ''' <summary>
    ''' Asks for confirmation with No as the default button. MessageBox.Show returns a DialogResult;
    ''' comparing it with MsgBoxResult.Yes works because both enums give Yes the same value.
    ''' </summary>
    Private Sub UpdateRecord()
        If Validation() Then Exit Sub

        Dim result As MsgBoxResult = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("Edit"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If result = MsgBoxResult.Yes Then
            POSBuissnes.SubCategory.ModifySubCategory(Val(txtSubCatNo.Text), txtSubCatADesc.Text, txtSubCatEDesc.Text, cmbMainCat.SelectedValue, txtLogoPath.Text, CStr(cmbPrinter.SelectedValue), CStr(cmbSecondaryPrinter.SelectedValue), CB_IsCombo.Checked, cmbMainCat.SelectedValue, CB_SaleScreenIsVisible.Checked, CB_ShowInPurchases.Checked, CompID, cmbBranches.SelectedValue)
            Dim frm As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frm.ShowDialog()
            ClearComponetns()
            DisableControls()
            Load_TreeCategories()
            txtSubCatNo.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Does not clear txtSubCatNo; callers clear it themselves when needed. It also disables both
    ''' visibility checkboxes, which btnNew_Click and EnableControls enable again.
    ''' </summary>
    Private Sub ClearComponetns()
        txtSubCatADesc.Clear()
        txtSubCatEDesc.Clear()
        txtLogoPath.Clear()
        cmbSecondaryPrinter.SelectedValue = 0
        imgSubCat.Image = Nothing
        CB_IsCombo.Checked = False
        CB_SaleScreenIsVisible.Enabled = False
        CB_ShowInPurchases.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns True when the input is invalid, checking in order: number present, number numeric,
    ''' Arabic name, English name, main category chosen. Text such as "12a" stops at the numeric
    ''' check; when every check passes, the function falls through and returns False.
    ''' </summary>
    Private Function Validation() As Boolean
        'start with the first sub group name textbox
        If CheckEmptyText(txtSubCatNo) Then
            Return True
        ElseIf IsNumeric(txtSubCatNo.Text) = False Then
            Call ShowMessageFunction(ChangeMessages("PleaseChooseNumbersOnly"))
            txtSubCatNo.Focus()
            txtSubCatNo.SelectAll()
            Return True
        ElseIf CheckEmptyText(txtSubCatADesc) Then
            Validation = True
            txtSubCatADesc.Clear()
            txtSubCatADesc.Focus()
            Exit Function
        ElseIf CheckEmptyText(txtSubCatEDesc) Then
            Validation = True
            txtSubCatEDesc.Clear()
            txtSubCatEDesc.Focus()
            Exit Function
        ElseIf cmbMainCat.SelectedIndex = -1 Then
            ShowMessageFunction(ChangeMessages("PleaseSelectSubGroup"))
            Return True
        End If
    End Function

    ''' <summary>
    ''' Calls DisableButtons first so only Save is enabled while editing. CB_IsCombo is not enabled
    ''' here.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        txtSubCatADesc.Enabled = True
        txtSubCatEDesc.Enabled = True
        cmbMainCat.Enabled = True
        BtnLogo.Enabled = True
        cmbPrinter.Enabled = True
        cmbSecondaryPrinter.Enabled = True
        CB_SaleScreenIsVisible.Enabled = True
        CB_ShowInPurchases.Enabled = True
        txtSubCatNo.Enabled = True
    End Sub

    ''' <summary>
    ''' Browsing state: only New and Exit are available. Filldata and FillShortGroupCat enable
    ''' Update and Delete once a record is loaded.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    ''' <summary>
    ''' CB_IsCombo is disabled here, and within this form it is enabled again only by
    ''' BtnLogo_KeyDown.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()
        txtSubCatADesc.Enabled = False
        txtSubCatEDesc.Enabled = False
        cmbMainCat.Enabled = False
        BtnLogo.Enabled = False
        cmbPrinter.Enabled = False
        cmbSecondaryPrinter.Enabled = False
        CB_IsCombo.Enabled = False
        CB_SaleScreenIsVisible.Enabled = False
        CB_ShowInPurchases.Enabled = False
        txtSubCatNo.Enabled = False
    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Every change to the Arabic name overwrites the English name, so English text typed first is
    ''' lost when the Arabic text is edited afterwards.
    ''' </summary>
    Private Sub txtSubCatADesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubCatADesc.TextChanged
        txtSubCatEDesc.Text = txtSubCatADesc.Text
    End Sub

    ''' <summary>
    ''' Also fires when Filldata or FillShortGroupCat set the path. On Error Resume Next means a
    ''' missing or unreadable file leaves the previous image in place.
    ''' </summary>
    Private Sub txtLogoPath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogoPath.TextChanged
        If txtLogoPath.Text <> "" Then
            On Error Resume Next
            imgSubCat.Image = Image.FromFile(mypath.FullName & "\Images\" & txtLogoPath.Text)
        End If
    End Sub

    ''' <summary>
    ''' Switches typing to the second installed input language; the empty Catch ignores the failure
    ''' when fewer than two are installed.
    ''' </summary>
    Private Sub txtSubCatADesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubCatADesc.GotFocus
        Try
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Switches typing to the first installed input language for the English name; the empty Catch
    ''' ignores any failure.
    ''' </summary>
    Private Sub txtSubCatEDesc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubCatEDesc.GotFocus
        Try
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
        Catch ex As Exception

        End Try


    End Sub

    Private Sub txtSubCatNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubCatNo.KeyPress
        numeric_(txtSubCatNo, e, ValidType.Number)
    End Sub

    ''' <summary>
    ''' Leaving the number box loads the matching record; the trimmed text is passed to Filldata's
    ''' Integer parameter by implicit conversion.
    ''' </summary>
    Private Sub txtSubCatNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubCatNo.LostFocus
        If Trim(txtSubCatNo.Text) <> "" Then
            Filldata(Trim(txtSubCatNo.Text))
        End If

    End Sub

    ''' <summary>
    ''' Enter in the last input saves straight away in the current Opr mode, without clicking Save.
    ''' </summary>
    Private Sub cmbSecondaryPrinter_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbSecondaryPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveRecordChanges()
        End If
    End Sub

    ''' <summary>
    ''' The filter has four entries, and FilterIndex 4 (1-based) preselects "All Files". The chosen
    ''' file is copied by SavingImage; if the copy cannot be shown, both the preview and the stored
    ''' name are cleared.
    ''' </summary>
    Private Sub BtnLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogo.Click
        Dim myDlg As New OpenFileDialog
        myDlg.Filter = "Bitmap |*.bmp| JPG | *.jpg | GIF | *.gif | All Files|*.*"
        myDlg.FilterIndex = 4
        myDlg.RestoreDirectory = True
        If myDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim ImgName As String = SavingImage(Trim(myDlg.FileName))
            txtLogoPath.Text = ImgName
            Try
                imgSubCat.Image = Image.FromFile(mypath.FullName & "\Images\" & ImgName)
            Catch ex As Exception
                imgSubCat.Image = Nothing
                txtLogoPath.Text = ""
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Takes the text after the last backslash as the file name, so "C:\pics\tea.jpg" gives
    ''' "tea.jpg", and copies the file into mypath\Images with overwrite, creating the folder first
    ''' when needed. It returns the bare file name that is stored in the record.
    ''' </summary>
    Private Function SavingImage(ByVal SourcePath As String) As String

        Dim Data() As String
        Dim Length As Integer
        Data = Split(SourcePath, "\")
        Length = Data.Length
        Dim SpliltedPath As String = ""
        Dim FileName As String = ""

        SpliltedPath = mypath.FullName & "\Images"
        Dim NewPath As String = mypath.FullName & "\Images"

        FileName = Data(Length - 1)
        Dim imagesFolder As New System.IO.DirectoryInfo(SpliltedPath)
        If Not imagesFolder.Exists Then
            imagesFolder.Create()
            System.IO.File.Copy(SourcePath, SpliltedPath & "\" & FileName, True)
            Return FileName
        Else
            Dim targetPath As String = SpliltedPath & "\" & FileName
            If Not System.IO.Directory.Exists(targetPath) Then
                Dim Result As MsgBoxResult = MsgBoxResult.Yes
                ' Result is fixed at Yes, so this branch only moves focus to txtSubCatADesc.
                If Result = MsgBoxResult.Yes Then
                    txtSubCatADesc.Focus()
                Else
                    Return ""
                End If
            End If

            Try
                System.IO.File.Copy(SourcePath, SpliltedPath & "\" & FileName, True)
                Return FileName
            Catch ex As Exception
                Dim bareFileName As String = Data(Length - 1)
                Try
                    ' A relative destination, so this copy goes into the current working directory
                    ' rather than the Images folder, and the same bare name is returned.
                    System.IO.File.Copy(SourcePath, bareFileName, True)
                Catch ex2 As Exception

                    Dim aString() As String = Split(bareFileName, "\")
                    Dim Len As Integer = aString.Length
                    Dim aString2() As String = Split(aString(Len - 1), ".")
                    Dim renamedFileName As String = Trim(txtSubCatADesc.Text) & "." & aString2(1)
                    My.Computer.FileSystem.RenameFile(SourcePath, SourcePath)
                    System.IO.File.Copy(SourcePath, bareFileName, True)

                End Try
                Return bareFileName
            End Try
        End If

    End Function
    ''' <summary>
    ''' Characters typed while BtnLogo has focus; Backspace empties it.
    ''' </summary>
    Private keyDownStrting As String = ""
    Private Sub BtnLogo_KeyDown(sender As Object, e As KeyEventArgs) Handles BtnLogo.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            ' For letter keys, KeyCode equals the uppercase character code, so letters build up in
            ' upper case whatever Shift state is used.
            keyDownStrting += Convert.ToChar(e.KeyCode)
        End If
        ' The buffer only grows, so the exact match happens only when the fixed sequence is typed
        ' right after a Backspace or from the start; it then enables CB_IsCombo.
        If keyDownStrting.Trim = "FENRORO" Then
            CB_IsCombo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the tree is rebuilt for the newly chosen branch; cmbMainCat keeps the list it was given
    ''' on load.
    ''' </summary>
    Private Sub cmbBranches_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbBranches.SelectionChangeCommitted
        Load_TreeCategories()
    End Sub

    Private Sub btn_ReadExcelFile_Click(sender As Object, e As EventArgs) Handles btn_ReadExcelFile.Click
        Dim frm As New frm_ReadExcelPath
        frm.ShowDialog()
    End Sub
End Class
