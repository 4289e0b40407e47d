' Maintains delivery regions in a WinForms screen, where each region is a child of a city and
' carries delivery charges, a driver, a branch, printing settings, a tax rate and zip codes. Load
' fills every lookup combo, then builds a city/region tree that the user browses. Choosing a tree
' node or typing a number in txt_No loads that record through txt_No_TextChanged. The New and
' Update buttons set Opr and unlock the fields, Save routes on Opr to insert or update, and each
' successful write returns the form to browse mode and rebuilds the tree.
Imports POSBuissnes
Public Class Frm_Region
    ''' <summary>
    ''' Pending operation read by SaveRecordChanges: 1 is set by New (insert) and 2 by Update
    ''' (update); any other value makes Save do nothing.
    ''' </summary>
    Dim Opr As Integer
    ''' <summary>
    ''' City fixed by the caller; -1 means none. While set, the city combo and the tree stay locked
    ''' and a successful save closes the form.
    ''' </summary>
    Dim m_CityId As Integer = -1
    ''' <summary>
    ''' Region number handed in by the caller, which Load puts into txt_No. After a save it holds
    ''' the saved number so a caller can read it once the dialog closes.
    ''' </summary>
    Public RegionId As Integer = -1
    ''' <summary>
    ''' Handle of the on-screen keyboard started by VisibleKeyboard; kept so that a second click
    ''' does not start another copy and so that closing the form can stop it.
    ''' </summary>
    Private oskProcess As Process
    Sub New(Optional ByVal V_CityId As Integer = -1, Optional ByRef V_RegionId As Integer = -1)

        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_CityId = V_CityId
        RegionId = V_RegionId

    End Sub
    ''' <summary>
    ''' Hides the on-screen keyboard so it does not outlive the form.
    ''' </summary>
    Private Sub frmProducts_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
        UnVisibleKeyBoard()

    End Sub
    ''' <summary>
    ''' Order matters: the combos must have their data sources before SelectedValue is set.
    ''' Assigning txt_No.Text fires txt_No_TextChanged, which loads the caller's region into the
    ''' fields.
    ''' </summary>
    Private Sub Frm_Region_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            FillCities()
            FillDrivers()
            fillBranches()
            FillPrinter()
            FillTaxValueCombos(Cmd_Tax)
            ' A caller that fixes the city also locks the tree, so the user cannot move to another
            ' city's regions.
            If Not (m_CityId = -1) Then
                Cmd_City.SelectedValue = m_CityId
                Cmd_City.Enabled = False
                TreeRegion.Enabled = False
            End If
            If Not (RegionId = -1) Then
                txt_No.Text = RegionId
            End If
            FillZipCode(txt_No.Text)
            ChangeToolStripLanguage(ToolStrip2)
            Load_TreeRegion()
            ChangeLanguage(Me)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the two-level tree from scratch. Level 0 nodes are cities and their Tag holds the
    ''' city ID from column 0. Level 1 nodes are that city's regions and their Tag holds the region
    ''' number. Other handlers tell the two apart only by Level.
    ''' </summary>
    Private Sub Load_TreeRegion()
        Dim dts As DataSet
        TreeRegion.Nodes.Clear()
        Dim regionIndex, cityIndex As Integer
        dts = Cities.GetAll_CitiesInformations
        ' Each city costs one extra query for its regions, so a list of 20 cities makes 21
        ' database calls.
        For cityIndex = 0 To dts.Tables(0).Rows.Count - 1
            Dim cityNode As System.Windows.Forms.TreeNode
            If InterfaceLanguage = InterfaceArabic Then
                ' The city name is read by position, with column 1 for Arabic and column 2 for
                ' English, while region names are read by column name.
                cityNode = New TreeNode(dts.Tables(0).Rows(cityIndex)(1).ToString)
            Else
                cityNode = New TreeNode(dts.Tables(0).Rows(cityIndex)(2).ToString)
            End If
            cityNode.Tag = dts.Tables(0).Rows(cityIndex)(0).ToString
            Dim tbl As DataTable = POSBuissnes.Region.GetRegion_ByID(dts.Tables(0).Rows(cityIndex)(0).ToString)
            For regionIndex = 0 To tbl.Rows.Count - 1
                Dim regionNode As System.Windows.Forms.TreeNode
                If InterfaceLanguage = InterfaceArabic Then
                    regionNode = New TreeNode(tbl.Rows(regionIndex)("ArName").ToString)
                Else
                    regionNode = New TreeNode(tbl.Rows(regionIndex)("EnName").ToString)
                End If

                regionNode.Tag = tbl.Rows(regionIndex)(0).ToString
                cityNode.Nodes.Add(regionNode)
                regionNode.ForeColor = Color.Black
            Next

            TreeRegion.Nodes.Add(cityNode)
            cityNode.ForeColor = Color.BlueViolet

        Next


    End Sub

    ''' <summary>
    ''' Opens the city editor modally and then rebinds the city combo so new cities appear at once;
    ''' the tree is not rebuilt here, and errors are swallowed.
    ''' </summary>
    Private Sub lbl_City_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbl_City.LinkClicked
        Try
            Dim F As New Frm_Cities()
            F.ShowDialog()
            FillCities()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_StripExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Binds the city combo to all cities, showing the name in the interface language and using ID
    ''' as the value.
    ''' </summary>
    Public Sub FillCities(Optional CityID As Integer = -1)

        Dim ds As DataSet
        ds = Cities.GetAll_CitiesInformations()
        Cmd_City.ValueMember = "ID"
        If InterfaceLanguage = InterfaceArabic Then

            Cmd_City.DisplayMember = "ArName"
        Else
            Cmd_City.DisplayMember = "EnName"
        End If

        Cmd_City.DataSource = ds.Tables(0)
    End Sub

    Sub FillDrivers()
        Dim dt As New DataTable
        Dim dr As DataRow
        ' Drivers come only from the local branch and the current company.
        dt = User.GetAll_Drivers(LocalBranchNo, CompID).Tables(0)
        dr = dt.NewRow
        Cmd_Drivers.DataSource = dt
        Cmd_Drivers.DisplayMember = "User_Full_Name"
        Cmd_Drivers.ValueMember = "Users_ID"

    End Sub
    Sub fillBranches()
        Dim dt As New DataTable
        dt = Branchs.GetAll_BranchsInformations(CompID)
        If InterfaceLanguage = InterfaceArabic Then

            Cmd_Branches.DisplayMember = "BranchNameAr"
        Else
            Cmd_Branches.DisplayMember = "BranchNameEn"
        End If

        ' ValueMember and DisplayMember are set before DataSource, so the binding takes them on
        ' its first pass.
        Cmd_Branches.ValueMember = "BranchNo"
        Cmd_Branches.DataSource = dt

    End Sub
    ''' <summary>
    ''' Lists every installed printer by its last backslash segment. For example, "\\srv\Office1"
    ''' splits into "", "", "srv" and "Office1", so p = 3 and "Office1" is added, while a local
    ''' "Office2" gives p = 0 and is added as is.
    ''' </summary>
    Sub FillPrinter()
        For Each printer As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters

            Dim arrstr As Array = Split(printer, "\")
            Dim txt As String
            Dim p = arrstr.Length() - 1

            If p = 0 Then
                Cmd_Printer.Items.Add(printer)
            Else
                txt = arrstr(p)
                Cmd_Printer.Items.Add(txt)
            End If


        Next
        ' Selects the first printer so the combo is never blank when printers exist.
        If Cmd_Printer.Items.Count > 0 Then
            Cmd_Printer.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Edit-mode toolbar: only Save is usable until the record is saved or the form is refreshed.
    ''' </summary>
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripSave.Enabled = True

    End Sub
    ''' <summary>
    ''' Browse-mode toolbar: Update and Delete stay off until txt_No_TextChanged or a tree selection
    ''' finds an existing region.
    ''' </summary>
    Private Sub EnableButtons()

        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False


    End Sub

    ''' <summary>
    ''' Enters edit mode. The city combo unlocks only when the caller did not fix a city, so a fixed
    ''' city cannot be changed.
    ''' </summary>
    Private Sub EnableControls()

        DisableButtons()
        If m_CityId = -1 Then
            Cmd_City.Enabled = True
        End If
        txt_ArName.Enabled = True
        txt_EnName.Enabled = True
        txt_DeleviryVal.Enabled = True
        txt_DeliveryCost.Enabled = True
        txt_DeliveryCompany.Enabled = True
        txt_CompanyPhone.Enabled = True

        txt_CopyCount.Enabled = True
        CB_CalculateDeliveryValueinSalesReport.Enabled = True
        CB_CalculateDeliveryCostInSalesReport.Enabled = True
        CB_RegionsIsActive.Enabled = True
        Cmd_Drivers.Enabled = True
        Cmd_Branches.Enabled = True
        Cmd_Languages.Enabled = True
        Cmd_Printer.Enabled = True
        Cmd_ReportType.Enabled = True
        Cmd_Tax.Enabled = True
        Cmd_ZIPCODE.Enabled = True
        lbl_ZipCode.Enabled = True

    End Sub
    ''' <summary>
    ''' Returns to browse mode and locks every input; txt_No itself is not touched here.
    ''' </summary>
    Private Sub DisableControls()

        EnableButtons()
        Cmd_City.Enabled = False

        txt_ArName.Enabled = False
        txt_EnName.Enabled = False
        txt_DeleviryVal.Enabled = False
        txt_DeliveryCost.Enabled = False
        txt_DeliveryCompany.Enabled = False
        txt_CompanyPhone.Enabled = False

        txt_CopyCount.Enabled = False
        CB_CalculateDeliveryValueinSalesReport.Enabled = False
        CB_CalculateDeliveryCostInSalesReport.Enabled = False
        CB_RegionsIsActive.Enabled = False
        Cmd_Drivers.Enabled = False
        Cmd_Branches.Enabled = False
        Cmd_Languages.Enabled = False
        Cmd_Printer.Enabled = False
        Cmd_ReportType.Enabled = False
        Cmd_Tax.Enabled = False
        Cmd_ZIPCODE.Enabled = False
        lbl_ZipCode.Enabled = False
    End Sub

    ''' <summary>
    ''' Resets to browse mode with empty fields and a freshly loaded tree.
    ''' </summary>
    Private Sub btn_StripRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        DisableControls()

        txt_No.Clear()
        ClearComponetns()
        Load_TreeRegion()
    End Sub

    ''' <summary>
    ''' SelectedIndex = -1 leaves each combo with no selection instead of falling back to its first
    ''' item.
    ''' </summary>
    Private Sub ClearComponetns()
        Cmd_City.SelectedIndex = -1
        txt_ArName.Clear()
        txt_EnName.Clear()
        txt_DeleviryVal.Clear()
        txt_DeliveryCost.Clear()
        txt_DeliveryCompany.Clear()
        txt_CompanyPhone.Clear()
        txt_CopyCount.Clear()
        CB_CalculateDeliveryValueinSalesReport.Checked = False
        CB_CalculateDeliveryCostInSalesReport.Checked = False
        CB_RegionsIsActive.Checked = False
        Cmd_Drivers.SelectedIndex = -1
        Cmd_Branches.SelectedIndex = -1
        Cmd_Languages.SelectedIndex = -1
        Cmd_Printer.SelectedIndex = -1
        Cmd_ReportType.SelectedIndex = -1
        Cmd_Tax.SelectedIndex = -1
        Cmd_ZIPCODE.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Sets up an insert. The next number is the current maximum plus one, so a maximum of 12 gives
    ''' 13. Writing it into txt_No fires txt_No_TextChanged, which finds no record and clears the
    ''' fields.
    ''' </summary>
    Private Sub btn_StripNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()

        txt_No.Clear()
        ClearComponetns()
        txt_No.Enabled = True
        txt_No.Focus()
        txt_No.Text = Val(POSBuissnes.Region.GetMaxRegiontNo()) + 1
        txt_No.SelectAll()
        If Not (m_CityId = -1) Then
            Cmd_City.SelectedValue = m_CityId

        End If
        ' Zip codes stay locked during an insert, even though EnableControls just unlocked them.
        Cmd_ZIPCODE.Enabled = False
        lbl_ZipCode.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets up an update of the record already loaded; txt_No is locked so the record being edited
    ''' keeps its number.
    ''' </summary>
    Private Sub btn_StripUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        txt_No.Enabled = False
        txt_ArName.Focus()

    End Sub
    Private Sub btn_StripDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()

    End Sub
    ''' <summary>
    ''' Acts only when a region node (level 1) is selected. The region is deleted only when no
    ''' customer uses it, and only after the user confirms, with No as the default button.
    ''' </summary>
    Private Sub DeleteRecord()

        If TreeRegion.SelectedNode.Level() = 1 Then
            If ValidationDelete() = False Then
                Dim result As MsgBoxResult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("Delete"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If result = MsgBoxResult.Yes Then
                    ' The region's zip rows for the selected branch are removed first, and then
                    ' the region row.
                    POSBuissnes.Region.ZIP_Delete(Val(txt_No.Text), Cmd_Branches.SelectedValue)
                    POSBuissnes.Region.Region_Delete(Val(txt_No.Text))
                    Dim frmMessage As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                    frmMessage.ShowDialog()
                    ClearComponetns()
                    DisableControls()
                    Load_TreeRegion()
                End If

            Else
                Dim frmMessage As New frm_Msg(ChangeMessages("DataUsed"), False, 0)
                frmMessage.ShowDialog()
            End If

        End If
    End Sub
    Private Sub btn_StripSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        SaveRecordChanges()
    End Sub
    ''' <summary>
    ''' When a caller fixed the city, a successful save closes the form, so the caller gets RegionId
    ''' back right away.
    ''' </summary>
    Private Sub SaveRecordChanges()
        Dim Saved As Boolean = False
        If Opr = 1 Then
            Saved = AddNewRecord()
        Else
            If Opr = 2 Then
                Saved = UpdateRecord()
            End If
        End If
        If Not (m_CityId = -1) And Saved = True Then
            m_CityId = -1
            Me.Close()
        End If


    End Sub

    ''' <summary>
    ''' Returns True only when Region_Insert reports 0. Any other result shows the name-already-used
    ''' message and leaves the form in edit mode so the user can correct it.
    ''' </summary>
    Private Function AddNewRecord() As Boolean
        Dim Result As Integer
        Dim Saved As Boolean = False
        If Validation() Then
            Return Saved

        End If
        ' The report type is stored as the combo's index, and txt_No_TextChanged later restores it
        ' as an index.
        Result = POSBuissnes.Region.Region_Insert(txt_No.Text, Cmd_City.SelectedValue, txt_ArName.Text, txt_EnName.Text, Val(txt_DeleviryVal.Text), Val(txt_DeliveryCost.Text), txt_DeliveryCompany.Text, txt_CompanyPhone.Text, Val(txt_CopyCount.Text), CB_CalculateDeliveryValueinSalesReport.Checked, CB_CalculateDeliveryCostInSalesReport.Checked, CB_RegionsIsActive.Checked, Cmd_Drivers.SelectedValue, Cmd_Branches.SelectedValue, Cmd_Languages.SelectedValue, Cmd_Printer.Text, Cmd_ReportType.SelectedIndex, Cmd_Tax.SelectedValue)
        ' RegionId is assigned before the result is checked.
        RegionId = Val(txt_No.Text)
        If Result = 0 Then
            Saved = True
            Dim frmMessage As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            frmMessage.ShowDialog()
        Else
            Dim frmMessage As New frm_Msg(ChangeMessages("UnsuccessfullySaveProductDescriptionalreadyusedpleaseChooseanothername"), False, 0)
            frmMessage.ShowDialog()
            Return Saved

        End If
        DisableControls()
        ClearComponetns()

        Load_TreeRegion()
        txt_No.Clear()

        Return Saved
    End Function

    ''' <summary>
    ''' If validation fails, or the user answers No to the confirmation, the function returns False
    ''' without writing.
    ''' </summary>
    Private Function UpdateRecord() As Boolean
        Dim Saved As Boolean = False
        If Validation() Then
            Return Saved

        End If
        Dim result As MsgBoxResult = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("Edit"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        If result = MsgBoxResult.Yes Then

            POSBuissnes.Region.Region_Update(txt_No.Text, Cmd_City.SelectedValue, txt_ArName.Text, txt_EnName.Text, Val(txt_DeleviryVal.Text), Val(txt_DeliveryCost.Text), txt_DeliveryCompany.Text, txt_CompanyPhone.Text, Val(txt_CopyCount.Text), CB_CalculateDeliveryValueinSalesReport.Checked, CB_CalculateDeliveryCostInSalesReport.Checked, CB_RegionsIsActive.Checked, Cmd_Drivers.SelectedValue, Cmd_Branches.SelectedValue, Cmd_Languages.SelectedValue, Cmd_Printer.Text, Cmd_ReportType.SelectedIndex, Cmd_Tax.SelectedValue)
            RegionId = Val(txt_No.Text)
            Dim frmMessage As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frmMessage.ShowDialog()
            ClearComponetns()
            DisableControls()
            Load_TreeRegion()
            txt_No.Clear()
            ' Because txt_No was just cleared, this rebinds the zip combo for an empty number.
            FillZipCode(txt_No.Text)
            Saved = True
            Return Saved

        Else

        End If
    End Function

    ''' <summary>
    ''' Returns True when input is rejected, which is the reverse of a usual success flag. It
    ''' rejects an empty or non-numeric region number and an empty Arabic name, and otherwise
    ''' reaches the end and returns the Boolean default, False.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txt_No) Then
            Return True
        Else
            If Not IsNumeric(txt_No.Text) Then
                Dim frmMessage As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
                frmMessage.ShowDialog()
                txt_No.Focus()
                txt_No.SelectAll()
                Return True

            End If
        End If

        If CheckEmptyText(txt_ArName) Then
            Return True
        End If
    End Function

    Private Sub txt_ArName_GotFocus(sender As Object, e As EventArgs) Handles txt_ArName.GotFocus
        ' Index 1 is taken only when at least two input languages are installed; the order of
        ' InstalledInputLanguages decides which one each name box switches to.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then InputLanguage.CurrentInputLanguage = (InputLanguage.InstalledInputLanguages(1))

    End Sub

    Private Sub txt_EnName_GotFocus(sender As Object, e As EventArgs) Handles txt_EnName.GotFocus
        ' The English name box switches to the first installed input language; unlike the Arabic
        ' box it does no count check.
        InputLanguage.CurrentInputLanguage = (InputLanguage.InstalledInputLanguages(0))
    End Sub

    ''' <summary>
    ''' Runs on every change to txt_No, whether typed, set by the tree or by New, and looks the
    ''' number up. On a match it fills every field and enables Update and Delete; otherwise it
    ''' clears the fields, so for a moment the fields may belong to a partly typed number.
    ''' </summary>
    Private Sub txt_No_TextChanged(sender As Object, e As EventArgs) Handles txt_No.TextChanged
        Dim dt As DataTable
        dt = POSBuissnes.Region.selectRegion_ByID(Val(txt_No.Text))
        If dt.Rows.Count > 0 Then
            Cmd_City.SelectedValue = CInt(dt.Rows(0)("CityID").ToString)
            txt_ArName.Text = dt.Rows(0)("ArName").ToString
            txt_EnName.Text = dt.Rows(0)("EnName").ToString
            txt_DeleviryVal.Text = dt.Rows(0)("DeliveryValue").ToString
            txt_DeliveryCost.Text = dt.Rows(0)("DeliveryCost").ToString
            txt_DeliveryCompany.Text = dt.Rows(0)("DeliveryCompany").ToString
            txt_CompanyPhone.Text = dt.Rows(0)("CompanyPhone").ToString
            txt_CopyCount.Text = dt.Rows(0)("PrintCount").ToString
            ' The flag text is converted back to Boolean implicitly, so the column text must read
            ' as True/False or as a number.
            CB_CalculateDeliveryValueinSalesReport.Checked = dt.Rows(0)("CalcDeliveryValue").ToString
            CB_CalculateDeliveryCostInSalesReport.Checked = dt.Rows(0)("CalcDeliveryCost").ToString
            CB_RegionsIsActive.Checked = dt.Rows(0)("IsActive").ToString
            Cmd_Drivers.SelectedValue = CInt(dt.Rows(0)("DriverID").ToString)
            Cmd_Branches.SelectedValue = CInt(dt.Rows(0)("BranchID").ToString)
            Cmd_Languages.SelectedValue = CInt(dt.Rows(0)("LanguageID").ToString)
            Cmd_Printer.Text = dt.Rows(0)("PrinterName").ToString
            ' RepType is stored as an index, matching the SelectedIndex that Insert and Update
            ' write.
            Cmd_ReportType.SelectedIndex = dt.Rows(0)("RepType").ToString
            Cmd_Tax.SelectedValue = CInt(dt.Rows(0)("DeliveryTax").ToString)
            FillZipCode(txt_No.Text)
            btn_StripDelete.Enabled = True
            btn_StripUpdate.Enabled = True
            btn_StripExit.Enabled = True


        Else
            ClearComponetns()

        End If
    End Sub

    ''' <summary>
    ''' Every edit of the Arabic name overwrites the English name with the same text.
    ''' </summary>
    Private Sub txt_ArName_TextChanged(sender As Object, e As EventArgs) Handles txt_ArName.TextChanged
        txt_EnName.Text = txt_ArName.Text
    End Sub

    ''' <summary>
    ''' A region node (level 1) loads that region through txt_No, while a city node (level 0) clears
    ''' the form and only preselects the city. The zip combo is rebound for a region and unbound for
    ''' a city.
    ''' </summary>
    Private Sub TreeRegion_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeRegion.AfterSelect
        If TreeRegion.SelectedNode.Level() = 1 Then
            FillZipCode(TreeRegion.SelectedNode.Tag)
        Else
            Cmd_ZIPCODE.DataSource = Nothing
        End If
        Dim dt As DataTable = POSBuissnes.Region.selectRegion_ByID(TreeRegion.SelectedNode.Tag)

        If TreeRegion.SelectedNode.Level() = 0 Then

            txt_No.Clear()
            ClearComponetns()
            Cmd_City.SelectedValue = CInt(TreeRegion.SelectedNode.Tag)
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False

        Else
            If dt.Rows.Count = 0 Or TreeRegion.SelectedNode.Level() = 0 Then
                txt_No.Clear()
                ClearComponetns()
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False

            Else
                btn_StripUpdate.Enabled = True
                btn_StripDelete.Enabled = True
                ' Setting txt_No fires txt_No_TextChanged, which loads every field before the
                ' language index below is applied.
                txt_No.Text = dt.Rows(0)(0).ToString
                ' The language is set by position from the fifteenth column as an index,
                ' overriding the SelectedValue that txt_No_TextChanged assigned.
                Cmd_Languages.SelectedIndex = dt.Rows(0)(14)
                ' Picking a region in the tree drops the caller's fixed city and region, so later
                ' saves no longer close the form.
                m_CityId = -1
                RegionId = -1
            End If
        End If


    End Sub

    ''' <summary>
    ''' Opens the zip editor for the current region number and then reloads its zip codes; errors
    ''' are swallowed.
    ''' </summary>
    Private Sub lbl_ZipCode_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbl_ZipCode.LinkClicked
        Try
            Dim F As New frm_ZipCode(txt_No.Text, -1)
            F.ShowDialog()
            FillZipCode(txt_No.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' ID is untyped and goes through Val, so a non-numeric value is looked up as 0. An empty
    ''' result also clears the text so no stale code stays visible.
    ''' </summary>
    Private Sub FillZipCode(ID)
        Dim DT As DataTable
        DT = POSBuissnes.Region.GetZIP_ByRegionID(Val(ID))
        Cmd_ZIPCODE.ValueMember = "ID"

        Cmd_ZIPCODE.DisplayMember = "ZIPCODE"
        Cmd_ZIPCODE.DataSource = DT
        If DT.Rows.Count = 0 Then
            Cmd_ZIPCODE.SelectedIndex = -1
            Cmd_ZIPCODE.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Shared by the text and combo boxes: Enter moves focus forward the way Tab does, and '+', '.'
    ''' and '-' are swallowed.
    ''' </summary>
    Private Sub txt_No_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_No.KeyPress, txt_ArName.KeyPress, txt_DeliveryCompany.KeyPress, txt_EnName.KeyPress, CB_CalculateDeliveryCostInSalesReport.KeyPress, CB_CalculateDeliveryValueinSalesReport.KeyPress, Cmd_Branches.KeyPress, Cmd_Drivers.KeyPress, Cmd_Languages.KeyPress, Cmd_City.KeyPress, Cmd_ReportType.KeyPress, Cmd_Tax.KeyPress, Cmd_ZIPCODE.KeyPress, Cmd_Printer.KeyPress, txt_CompanyPhone.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        If keyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        If (e.KeyChar = "+") OrElse (e.KeyChar = ".") OrElse (e.KeyChar = "-") Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' For the numeric boxes, only digits, one decimal point and backspace get through; any other
    ''' key has its character overwritten instead of being marked handled.
    ''' </summary>
    Private Sub txt_DeleviryVal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_DeleviryVal.KeyPress, txt_DeliveryCost.KeyPress, txt_CopyCount.KeyPress

        Dim keyAscii As Short = Asc(e.KeyChar)
        If keyAscii = 13 Then

            SendKeys.Send("{TAB}")
        Else

            If ((e.KeyChar >= "0" And e.KeyChar <= "9" Or e.KeyChar = "." Or keyAscii = 8)) Then


                ' A second '.' is refused unless text is selected: typing '.' into "12.5" is
                ' refused, but with "12.5" selected it replaces the selection.
                If ((e.KeyChar = ".") And (sender.Text.IndexOf(".") <> -1) And sender.selectedText = "") Then

                    e.KeyChar = ""

                End If


            Else


                e.KeyChar = ""
            End If
        End If



    End Sub
    ''' <summary>
    ''' Finds the customers attached to the region number in txt_No.
    ''' </summary>
    Private Function ValidationDelete() As Boolean
        Dim DT As DataTable
        ValidationDelete = False
        ' True (in use, not deleted) while a customer has the region.
        DT = POSBuissnes.Region.GetCustInfoBy_Region(Val(txt_No.Text))
        If DT.Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Starts the on-screen keyboard only if none is running from this form, so repeated clicks
    ''' reuse one process.
    ''' </summary>
    Private Sub VisibleKeyboard()
        ' Start the on-screen keyboard process
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            ' Dispose existing process object if needed
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If
            oskProcess = Process.Start("osk")
        End If
    End Sub
    ''' <summary>
    ''' Kill can throw if the process has already ended, so its failure is ignored; Close and
    ''' Nothing still run, so the next VisibleKeyboard starts a fresh process.
    ''' </summary>
    Private Sub UnVisibleKeyBoard()
        ' Stop the on-screen keyboard process if running
        If oskProcess IsNot Nothing Then
            Try
                oskProcess.Kill()
            Catch ex As Exception
            End Try

            ' Dispose the process object
            oskProcess.Close()
            oskProcess = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows the on-screen keyboard for touch input; UnVisibleKeyBoard stops it when the form
    ''' closes.
    ''' </summary>
    Private Sub btn_Keyboard1_Click(sender As Object, e As EventArgs) Handles btn_Keyboard1.Click
        VisibleKeyboard()
    End Sub
End Class
