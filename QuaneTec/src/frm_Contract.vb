' Maintains contract records. A tree lists contract groups with their contracts beneath them, and
' selecting a contract puts its number in txtCustNo, whose TextChanged handler loads every field.
' The New and Update buttons set Opr to 1 or 2, and Save then either adds or modifies the record.
' Either path also places the record in a separate customer tree, using the referring number in
' txt_D_No. An edit also renames every tree row that contains the edited ID as a segment. Points
' cards are given either a unique random number or a typed one, and are then printed. Callers may
' set sPointCard, CardReader and CloseWhenSave before showing the form, and read isDoneAndSave and
' CustomerIDReturn after it closes.
Imports System.Data.SqlClient
Imports POSBuissnes
Imports POSDataAccess
Public Class frm_Contract
    ''' <summary>
    ''' Copied into the phone box when the form loads.
    ''' </summary>
    Public sPointCard As String = ""
    Public SPhone As String = ""
    Private CustGift As Object
    ''' <summary>
    ''' 1 while adding and 2 while editing; Save does nothing for any other value.
    ''' </summary>
    Private Opr As Integer
    ''' <summary>
    ''' Copied into the points card box when the form loads.
    ''' </summary>
    Public CardReader As String = ""
    ''' <summary>
    ''' Set to txtCustNo when Save is pressed and to 1 after a delete.
    ''' </summary>
    Public CustomerIDReturn As String
    ''' <summary>
    ''' When True, a successful add, update or delete sets isDoneAndSave and closes the form; it
    ''' also keeps the tax type combo disabled on load.
    ''' </summary>
    Public CloseWhenSave As Boolean = False
    Public isDoneAndSave As Boolean = False
    ''' <summary>
    ''' Return code of SaveCustomer: 0 success, -1 name already used, 1 failure; read by Save and by
    ''' the points card button.
    ''' </summary>
    Public Result As Integer = 0
    ''' <summary>
    ''' Node1 holds one entry per tree row in UpdateRecord and is resized to the row count. Node2 and LevelID are
    ''' replaced by Split results.
    ''' </summary>
    Dim Node1(999) As String, Node2(999) As String, LevelID(999) As String
    ''' <summary>
    ''' Seeded with the clock ticks modulo Int32.MaxValue so the seed fits the Integer constructor.
    ''' </summary>
    Dim objRandom As New System.Random(CType(System.DateTime.Now.Ticks Mod System.Int32.MaxValue, Integer))
    ''' <summary>
    ''' Points card number of the loaded record, refreshed on each record load and by the typed-card
    ''' button.
    ''' </summary>
    Private nPointCardNumber As String
    Private nRendumNumber As Integer
    ''' <summary>
    ''' Becomes True only at the end of a confirmed update, so Save closes the form only after one.
    ''' </summary>
    Private UpdateDone As Boolean
    Private PhoneFocusSet As Boolean

    Public Sub New()
        ' Called before InitializeComponent, so it runs before the designer controls are created.
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Private Sub FillTypePrice()
        ' The value member is Price_ID, which AddNewRecord and UpdateRecord read through
        ' SelectedValue; the display column follows the interface language.
        cmbTypePrice.DataSource = Rest.GetPriceType(False)
        If InterfaceLanguage = InterfaceArabic Then
            cmbTypePrice.DisplayMember = "PriceDecAr"
        Else
            cmbTypePrice.DisplayMember = "PriceDecEn"
        End If
        cmbTypePrice.ValueMember = "Price_ID"
    End Sub
    Private Sub frmCustomer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub
    Private Sub frmCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos are filled before btnNew_Click runs, because that method sets SelectedIndex 0
        ' on the status and payment combos, and an empty list would throw.
        ChangeToolStripLanguage(ToolStrip2)
        FillContractGroupsCombos(cmbCustGrp)
        FillTypePrice()
        FillCustomerGroupStatusCombos(cmbCustStatus)
        FillTaxCombos(cmbTaxType)
        FillPaymentTypeCombos(cmbPayType)
        Load_TreeCustomer()
        btnNew_Click(sender, e)
        ' Assigns the result of the comparison, so tax type is editable only when CloseWhenSave is
        ' False.
        cmbTaxType.Enabled = CloseWhenSave = False
        Contract_Identifier(Cmb_D_Customer)
        CB_CustDefine.Checked = False
        Cmb_D_Customer.Enabled = False
        Btm_TreeSetting.Enabled = False
        ' Zero means no referrer; the tree placement in AddNewRecord reads this box.
        txt_D_No.Text = 0
        Dp_register.Text = Format(Date.Now, "dd/MM/yyyy")
        Btn_PointCard.Enabled = False
        tbPointCardAsVisaNumber.Text = CardReader
        txtCustPhone.Text = sPointCard
        txtCustName.Focus()
        ChangeLanguage(Me)
    End Sub
    Private Sub FillPointCard()
        ' Sends a numeric sPointCard to one of two boxes by its trimmed length. For example,
        ' "12345" (5 characters) goes to the points card box, and "0551234567" (10 characters)
        ' fails the first test and goes to the phone box.
        If (Trim(sPointCard).Length < 6 Or Trim(sPointCard).Length > 14) And IsNumeric(Trim(sPointCard)) Then
            tbPointCardAsVisaNumber.Text = sPointCard

        ElseIf (Trim(sPointCard).Length >= 6 Or Trim(sPointCard).Length <= 14) And IsNumeric(Trim(sPointCard)) Then
            txtCustPhone.Text = sPointCard

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from scratch. Each root shows column 1 of a group row and is tagged with
    ''' column 0. Each child shows column 3 of a contract row and is tagged with the contract ID
    ''' from column 0, which AfterSelect later reads back.
    ''' </summary>
    Private Sub Load_TreeCustomer()
        TreeCustomer.Nodes.Clear()
        Dim dsType As DataSet = POSBuissnes.ContractGroup.GetAll_ContractGroupInformations()
        Dim Table As DataSet
        For iNode As Integer = 0 To dsType.Tables(0).Rows.Count - 1
            Dim NewNode As New TreeNode(dsType.Tables(0).Rows(iNode)(1).ToString)
            NewNode.Tag = dsType.Tables(0).Rows(iNode)(0).ToString
            Table = POSBuissnes.Contract.GetCustomer_ByGroupID(dsType.Tables(0).Rows(iNode)(0).ToString)
            For jLeaf As Integer = 0 To Table.Tables(0).Rows.Count - 1
                Dim ChildNode As New TreeNode(Table.Tables(0).Rows(jLeaf)(3).ToString)
                ChildNode.Tag = Table.Tables(0).Rows(jLeaf)(0).ToString
                NewNode.Nodes.Add(ChildNode)
                ' The test is Date.Now >= EndDate, so a contract is shown as expired from the
                ' moment its end date-time is reached.
                If Date.Now >= Table.Tables(0).Rows(jLeaf)("EndDate") Then ChildNode.ForeColor = System.Drawing.Color.Brown
            Next
            TreeCustomer.Nodes.Add(NewNode)
            NewNode.ForeColor = Color.Red
        Next
    End Sub
    Private Sub TreeCustomer_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCustomer.AfterSelect
        ' Tag is a string, so the comparison with 1 converts it at run time; any node whose tag is
        ' 1 or more returns the form to browse mode.
        If TreeCustomer.SelectedNode.Tag >= 1 Then Call DisableControls()
        Dim ds As DataSet = POSBuissnes.Contract.GetCustomerInformations_ByID(TreeCustomer.SelectedNode.Tag)
        ' Sets only the message text and colour; DTP_EndContract_ValueChanged decides whether the
        ' label is visible.
        If ds.Tables(0).Rows.Count > 0 AndAlso Date.Now >= ds.Tables(0).Rows(0).Item("EndDate") Then
            lbl_EndContract.Text = SharedFunction.ChangeMessages("TheDateOfThisContractIsOver")
            lbl_EndContract.ForeColor = Color.Brown
        End If
        ' A root node clears the form and preselects its group in the group combo. A contract node
        ' puts its ID in txtCustNo, and that change fills the rest of the fields.
        If TreeCustomer.SelectedNode.Level = 0 Then
            txtCustNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
            cmbCustGrp.SelectedValue = Val(TreeCustomer.SelectedNode.Tag)
        Else
            If ds.Tables(0).Rows.Count = 0 Or TreeCustomer.SelectedNode.Level = 0 Then
                txtCustNo.Clear()
                ClearComponetns()
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
            Else
                btn_StripUpdate.Enabled = True
                btn_StripDelete.Enabled = True
                txtCustNo.Text = ds.Tables(0).Rows(0).Item(0).ToString
            End If
        End If
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        ' Add mode. The new number is the last serial plus one, so a last serial of 57 gives 58.
        ' Setting txtCustNo fires TextChanged, which clears the fields when no record has that
        ' number.
        Opr = 1
        EnableControls()
        txtCustNo.Clear()
        ClearComponetns()
        txtCustNo.Enabled = True
        txtDiscount.Text = 0
        txtMax.Text = 0
        cmbCustStatus.SelectedIndex = 0
        cmbPayType.SelectedIndex = 0
        txtCustNo.Text = Val(POSBuissnes.Contract.GetLastSrl_Customer()) + 1
        txtCustNo.SelectAll()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        ' The number stays locked because ModifyCustomer uses it to find the record being changed.
        Opr = 2
        EnableControls()
        txtCustNo.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
        txtCustNo.Clear()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click

        ' The add path validates here, while the update path validates inside UpdateRecord. The
        ' form closes only when Result is 0 or UpdateDone is set.
        If Opr = 1 Then
            CustomerIDReturn = txtCustNo.Text
            If Validation() Then
                Exit Sub
            Else
                AddNewRecord()
                If CloseWhenSave = True AndAlso Result = 0 Then
                    isDoneAndSave = True
                    Me.Close()

                End If
            End If
        ElseIf Opr = 2 Then
            CustomerIDReturn = txtCustNo.Text
            UpdateRecord()
            If CloseWhenSave = True AndAlso UpdateDone Then
                isDoneAndSave = True
                Me.Close()
            End If
        End If
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        Call DisableControls()
        txtCustNo.Clear()
        ClearComponetns()
        Load_TreeCustomer()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    Private Sub AddNewRecord()
        ' Builds the contract from the form. Address, phone and fax come in that order here,
        ' whereas ModifyCustomer takes phone, fax, address, so each call must follow its own
        ' signature. The CDate calls parse the date boxes under the current culture.
        Dim newCustomer As New POSBuissnes.Contract(CInt(txtCustNo.Text), CInt(cmbCustGrp.SelectedValue), _
                                                         Me.txtCustSSN.Text, Me.txtCustName.Text, _
                                                          Me.txtCustAddress.Text, Me.txtCustPhone.Text, _
                                                          Me.txtCustFax.Text, Me.txtCustEMail.Text, _
                                                          Me.txtNotes.Text, _
                                                          Me.txtContactName.Text, Me.txtContactSSN.Text, _
                                                          Me.txtContactMob.Text, Me.txtContactEmail.Text, _
                                                          Val(txtMax.Text), CInt(cmbCustStatus.SelectedValue), _
                                                          Val(txtDiscount.Text), CInt(cmbPayType.SelectedValue), _
                                                          Me.CB_NeedStamp.Checked, CInt(cmbTaxType.SelectedValue), _
                                                          CInt(cmbTypePrice.SelectedValue), CInt(txt_D_No.Text), _
                                                          CDate(Dp_register.Text), Me.tbPointCardAsVisaNumber.Text, CDate(Me.DTP_StartContract.Text), CDate(Me.DTP_EndContract.Text))

        Result = newCustomer.SaveCustomer()
        If Result = 0 Then
            Dim _tree_Name As String = ""
            Dim _max_treeID As Integer = POSBuissnes.Contract.Max_treeID()
            Dim table As DataTable = POSBuissnes.Contract.SelectCustomer_Tree(CInt(Me.txt_D_No.Text))
            Dim Sub_ID As Integer
            Dim ID As Integer
            Dim _level As Integer
            Dim _Main_ID As Integer
            Dim _Tree_ID As Integer

            ' If the referrer in txt_D_No already has a tree row, the new record takes that row's
            ' level, Main_ID and Tree_ID, and its name is the row's Node_ID plus "-" plus the
            ' referrer number. For example, Node_ID "5-9" with referrer 9 gives "5-9-9". Otherwise
            ' the record starts at level 1 under the referrer number, using the current maximum
            ' Tree_ID, and its name is just the referrer number, such as "0".
            If table.Rows.Count >= 1 Then
                Sub_ID = Val(txt_D_No.Text)
                ID = Val(txtCustNo.Text)
                _level = CInt(table.Rows(0).Item("Level"))
                _Main_ID = CInt(table.Rows(0).Item("Main_ID"))
                _Tree_ID = CInt(table.Rows(0).Item("Tree_ID"))
                _tree_Name = (table.Rows(0).Item("Node_ID").ToString & "-" & Sub_ID)
            Else
                Sub_ID = Val(txt_D_No.Text)
                ID = Val(txtCustNo.Text)
                _level = 1
                _Main_ID = Val(txt_D_No.Text)
                _Tree_ID = _max_treeID
                _tree_Name = Sub_ID
            End If

            POSBuissnes.Contract.InsertCustomerTree(Sub_ID, ID, _level, _Main_ID, _Tree_ID, _tree_Name)
            ' UpdateRecord passes the same literal list for a new settings row, so the two calls
            ' must stay in step.
            POSBuissnes.Contract.InsertCustomerTree_Setting(ID, _level, _Main_ID, _tree_Name, 5, 5, 4, 3, 2, 1, 5, 1, 0)

            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("SavedSuccessfully"), False, 0)
            frmMsg.ShowDialog()
        ElseIf Result = -1 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("ThisnameAlreadyUsed"), False, 0)
            frmMsg.ShowDialog()
            txtCustName.Focus()
        ElseIf Result = 1 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("SaveFail"), False, 0)
            frmMsg.ShowDialog()

        End If
        ' After a duplicate name (-1) the entries are kept so the name can be corrected; any other
        ' outcome resets the form to browse mode.
        If Not (Result = -1) Then
            DisableControls()
            txtCustNo.Clear()
            ClearComponetns()
            txtCustPhone.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Order of steps: validate, confirm, save the fields, then recompute the tree placement as
    ''' AddNewRecord does. The customer's own tree row is then replaced, settings are inserted only
    ''' if none exist, the customer's row is renamed, and finally every row that contains its ID is
    ''' re-based.
    ''' </summary>
    Private Sub UpdateRecord()
        UpdateDone = False
        If Validation() Then Exit Sub
        Dim Answer As MsgBoxResult
        ' MessageBox.Show returns a DialogResult, and DialogResult.Yes and MsgBoxResult.Yes share
        ' the value 6, so the comparison below holds.
        Answer = MessageBox.Show(SharedFunction.ChangeMessages("AreYouSureYouWantToUpdateInformation"), SharedFunction.ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Answer = MsgBoxResult.Yes Then
            POSBuissnes.Contract.ModifyCustomer(CInt(txtCustNo.Text), CInt(cmbCustGrp.SelectedValue), _
                                                         Me.txtCustSSN.Text, Me.txtCustName.Text, _
                                                          Me.txtCustPhone.Text, Me.txtCustFax.Text, _
                                                          Me.txtCustAddress.Text, Me.txtCustEMail.Text, _
                                                          Me.txtNotes.Text, _
                                                          Me.txtContactName.Text, Me.txtContactSSN.Text, _
                                                          Me.txtContactMob.Text, Me.txtContactEmail.Text, _
                                              Val(txtMax.Text), CInt(cmbCustStatus.SelectedValue), _
                                              Val(txtDiscount.Text), CInt(cmbPayType.SelectedValue), _
                                              Me.CB_NeedStamp.Checked, CInt(cmbTaxType.SelectedValue), _
                                              CInt(cmbTypePrice.SelectedValue), CInt(txt_D_No.Text), _
                                                          CDate(Dp_register.Text), Me.tbPointCardAsVisaNumber.Text, CDate(Me.DTP_StartContract.Text), CDate(Me.DTP_EndContract.Text))

            Dim _tree_Name As String = ""
            Dim _max_treeID As Integer = POSBuissnes.Contract.Max_treeID()
            Dim table As DataTable = POSBuissnes.Contract.SelectCustomer_Tree(CInt(Me.txt_D_No.Text))
            Dim Sub_ID As Integer
            Dim ID As Integer
            Dim _level As Integer
            Dim _Main_ID As Integer
            Dim _Tree_ID As Integer

            If table.Rows.Count >= 1 Then
                Sub_ID = Val(txt_D_No.Text)
                ID = Val(txtCustNo.Text)
                _level = CInt(table.Rows(0).Item("Level"))
                _Main_ID = CInt(table.Rows(0).Item("Main_ID"))
                _Tree_ID = CInt(table.Rows(0).Item("Tree_ID"))
                _tree_Name = (table.Rows(0).Item("Node_ID").ToString & "-" & Sub_ID)

            Else

                Sub_ID = Val(txt_D_No.Text)
                ID = Val(txtCustNo.Text)
                _level = 1
                _Main_ID = Val(txt_D_No.Text)
                _Tree_ID = _max_treeID
                _tree_Name = Sub_ID

            End If
            ' The customer's row is deleted before the insert so that it has one tree row.
            POSBuissnes.Contract.DeletCustomerTree(Val(txtCustNo.Text))
            POSBuissnes.Contract.InsertCustomerTree(Sub_ID, ID, _level, _Main_ID, _Tree_ID, _tree_Name)

            Dim TreeReset_level As DataTable = POSBuissnes.Contract.SelectCustomer_TreeLevel(Val(txtCustNo.Text))
            ' Existing settings are kept as they are; the update on the next step still rewrites
            ' their level, Main_ID and name.
            If TreeReset_level.Rows.Count >= 1 Then

            Else
                POSBuissnes.Contract.InsertCustomerTree_Setting(ID, _level, _Main_ID, _tree_Name, 5, 5, 4, 3, 2, 1, 5, 1, 0)
            End If

            POSBuissnes.Contract.UpdateCustomerTree_Setting2(ID, _level, _Main_ID, _tree_Name)
            ' The customer's own name gains its ID as the last segment; for example, "5-9" with ID
            ' 14 becomes "5-9-14".
            _tree_Name = _tree_Name & "-" & ID

            POSBuissnes.Contract.UpdateCustomerTree(Sub_ID, ID, _level, _Main_ID, _Tree_ID, _tree_Name)
            ' Re-bases every tree row whose Node_ID contains this customer's ID as a whole segment.
            ' Split cuts the name at the ID, and the last piece is appended to this customer's new
            ' name. Example: ID 14, new name "5-9-14", row "2-14-20" leaves the piece "-20", giving
            ' "5-9-14-20" at level 3 (the count of dashes). Rows under this customer move into its
            ' Main_ID and Tree_ID.
            Dim _tabletree As DataTable = POSBuissnes.Contract.SelectCustomer_TreeAll()

            If _tabletree.Rows.Count >= 1 Then
                ' Sized to the row count so that each tree row has a slot.
                ReDim Node1(_tabletree.Rows.Count - 1)

                For i As Integer = 0 To _tabletree.Rows.Count - 1
                    Dim _Tree_NameTemp As String = ""

                    Dim _LevelID_Temp As Integer = 0
                    Dim _Row_Sub_ID As Integer = 0
                    Dim _Row_ID As Integer
                    Dim _Row_Level As Integer
                    Dim _Row_Main_ID As Integer
                    Dim _Row_Tree_ID As Integer

                    _Row_ID = _tabletree.Rows(i).Item("ID")
                    _Row_Sub_ID = _tabletree.Rows(i).Item("Sub_ID")
                    _Row_Level = _tabletree.Rows(i).Item("Level_ID")
                    _Row_Main_ID = _tabletree.Rows(i).Item("Main_ID")
                    _Row_Tree_ID = _tabletree.Rows(i).Item("Tree_ID")

                    Node1(i) = _tabletree.Rows(i).Item("Node_ID").ToString
                    ' Doubling each dash and wrapping the name in dashes makes "-ID-" match only a
                    ' whole segment. For example, ID 14 against "2-114" gives "-2--114-", which
                    ' has no "-14-", so Node2 has a single piece and the row is skipped.
                    Node2 = Split("-" & Node1(i).Replace("-", "--") & "-", "-" & CStr(ID) & "-")

                    If Node2.Length > 1 Then
                        ' Each pass overwrites the name and level, so only the text after the last
                        ' occurrence of the ID is kept.
                        For k As Integer = 0 To Node2.Length - 1
                            _Tree_NameTemp = ""
                            _Tree_NameTemp = Node2(k)
                            _Tree_NameTemp = _tree_Name & Node2(k).Replace("--", "-").TrimEnd("-"c)
                            LevelID = Split(_Tree_NameTemp, "-")
                            _LevelID_Temp = LevelID.Length - 1
                        Next
                        ''UPDATE LEVELS i HERE
                        POSBuissnes.Contract.UpdateCustomerTree(_Row_Sub_ID, _Row_ID, _LevelID_Temp, _Main_ID, _Tree_ID, _Tree_NameTemp)
                    End If
                Next
            Else
                Sub_ID = Val(txt_D_No.Text)
                ID = Val(txtCustNo.Text)
                _level = 1
                _Main_ID = Val(txt_D_No.Text)
                _Tree_ID = _max_treeID
                _tree_Name = Sub_ID
            End If
            ' Reached only after the confirmed update, so declining the dialog leaves UpdateDone
            ' False.
            UpdateDone = True
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            frmMsg.ShowDialog()
            ClearComponetns()
            Call DisableControls()
            Call Load_TreeCustomer()
            txtCustNo.Clear()
        End If
    End Sub
    Private Sub DeleteRecord()
        ' Acts only when a contract node (level 1) is selected; a group node does nothing.
        If TreeCustomer.SelectedNode.Level = 1 Then
            Dim Result As MsgBoxResult

            ' Record number 1 cannot be deleted, and a message is shown instead.
            If Not Val(txtCustNo.Text) = 1 Then
                Result = MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If Result = MsgBoxResult.Yes Then
                    POSBuissnes.Contract.RemoveCustomer(Val(txtCustNo.Text))
                    Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
                    frmMsg.ShowDialog()
                    CustomerIDReturn = 1
                    ' When the form closes here, the reset lines below still run on the closing
                    ' form.
                    If CloseWhenSave = True Then
                        isDoneAndSave = True
                        Me.Close()
                    End If
                    ClearComponetns()
                    Call DisableControls()
                    Call Load_TreeCustomer()
                End If
            Else
                Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("Maynotdeletetheclientcach"), False, 0)

                frmMsg.ShowDialog()
            End If
        End If

    End Sub
    Private Sub EnableControls()
        ' Turns off New and Exit and turns on Save, so the form must leave edit mode through Save
        ' or through the tree and Refresh paths that call DisableControls.
        Call DisableButtons()

        DTP_StartContract.Enabled = True
        DTP_EndContract.Enabled = True
        txtContactEmail.Enabled = True
        txtContactMob.Enabled = True
        txtContactName.Enabled = True
        txtContactSSN.Enabled = True
        txtCustAddress.Enabled = True
        txtCustEMail.Enabled = True
        txtCustFax.Enabled = True
        txtCustName.Enabled = True
        txtCustNo.Enabled = True
        txtCustPhone.Enabled = True
        txtCustSSN.Enabled = True
        txtDiscount.Enabled = True
        txtMax.Enabled = True
        txtNotes.Enabled = True
        cmbCustGrp.Enabled = True
        cmbCustStatus.Enabled = True
        cmbPayType.Enabled = True
        CB_NeedStamp.Enabled = True
        cmbTaxType.Enabled = True
        cmbTypePrice.Enabled = True
        CB_CustDefine.Enabled = True
        Cmb_D_Customer.Enabled = True
        Btm_TreeSetting.Enabled = True

        Btn_PointCard.Enabled = True

    End Sub
    Private Sub EnableButtons()
        ' Browse state. Update and Delete stay off until AfterSelect loads a contract.
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    Private Sub DisableControls()
        ' EnableButtons is the browse-state button set that matches disabled fields.
        EnableButtons()

        txtContactEmail.Enabled = False
        txtContactMob.Enabled = False
        txtContactName.Enabled = False
        txtContactSSN.Enabled = False
        txtCustAddress.Enabled = False
        txtCustEMail.Enabled = False
        txtCustFax.Enabled = False
        txtCustName.Enabled = False
        txtCustNo.Enabled = False
        txtCustPhone.Enabled = False
        txtCustSSN.Enabled = False
        txtDiscount.Enabled = False
        txtMax.Enabled = False
        txtNotes.Enabled = False
        cmbCustGrp.Enabled = False
        cmbCustStatus.Enabled = False
        cmbPayType.Enabled = False
        CB_NeedStamp.Enabled = False
        cmbTaxType.Enabled = False
        cmbTypePrice.Enabled = False
        CB_CustDefine.Enabled = False
        ' Unchecking a checked box fires CheckBox1_CheckedChanged, which resets the referrer to 0.
        CB_CustDefine.Checked = False
        Cmb_D_Customer.Enabled = False
        Btm_TreeSetting.Enabled = False
        Btn_PointCard.Enabled = False
    End Sub
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
    Private Sub txtCustNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustNo.TextChanged
        ' Runs on every change to the text, including each keystroke, and queries the record each
        ' time. Fields are read by column position 1 to 21, so the column order of
        ' GetCustomerInformations_ByID must match these assignments.
        Dim TotalPrice As Decimal
        Dim ds As DataSet = POSBuissnes.Contract.GetCustomerInformations_ByID(Val(txtCustNo.Text))
        If ds.Tables(0).Rows.Count > 0 Then
            DTP_StartContract.Value = ds.Tables(0).Rows(0).Item("StartDate")
            DTP_EndContract.Value = ds.Tables(0).Rows(0).Item("EndDate")
            cmbCustGrp.SelectedValue = ds.Tables(0).Rows(0).Item(1).ToString
            txtCustSSN.Text = ds.Tables(0).Rows(0).Item(2).ToString
            txtCustName.Text = ds.Tables(0).Rows(0).Item(3).ToString
            txtCustAddress.Text = ds.Tables(0).Rows(0).Item(4).ToString
            txtCustPhone.Text = ds.Tables(0).Rows(0).Item(5).ToString
            txtCustFax.Text = ds.Tables(0).Rows(0).Item(6).ToString
            txtCustEMail.Text = ds.Tables(0).Rows(0).Item(7).ToString
            txtNotes.Text = ds.Tables(0).Rows(0).Item(8).ToString
            txtContactName.Text = ds.Tables(0).Rows(0).Item(9).ToString
            txtContactSSN.Text = ds.Tables(0).Rows(0).Item(10).ToString
            txtContactMob.Text = ds.Tables(0).Rows(0).Item(11).ToString
            txtContactEmail.Text = ds.Tables(0).Rows(0).Item(12).ToString
            txtMax.Text = ds.Tables(0).Rows(0).Item(13).ToString
            cmbCustStatus.SelectedValue = ds.Tables(0).Rows(0).Item(14).ToString
            txtDiscount.Text = ds.Tables(0).Rows(0).Item(15).ToString
            cmbPayType.SelectedValue = ds.Tables(0).Rows(0).Item(16).ToString
            CB_NeedStamp.Checked = CBool(ds.Tables(0).Rows(0).Item(17).ToString)
            cmbTaxType.SelectedValue = CInt(ds.Tables(0).Rows(0).Item(18).ToString)
            cmbTypePrice.SelectedValue = CInt(ds.Tables(0).Rows(0).Item(19).ToString)
            ' A non-zero referrer in column 20 selects that referrer and ticks the checkbox.
            If CInt(ds.Tables(0).Rows(0).Item(20).ToString) <> 0 Then

                Cmb_D_Customer.SelectedValue = CInt(ds.Tables(0).Rows(0).Item(20).ToString)
                CB_CustDefine.Checked = True
            Else
                CB_CustDefine.Checked = False
            End If
            Dp_register.Value = CStr(ds.Tables(0).Rows(0).Item(21))
            Dim gift As DataSet = POSBuissnes.Contract.GetCustomerGift_ByID(Val(txtCustNo.Text))
            GV_DataGridGift.DataSource = gift.Tables(0)
            Dim CustGift As DataSet = POSBuissnes.Contract.CustomerGiftTabel_ByID(Val(txtCustNo.Text))
            DG_CustGift.DataSource = CustGift.Tables(0)

            Dim Table As New DataTable
            Table = SalesReportUI.GetCustomerTotalPayment(txtCustNo.Text)
            ' Adds the TotalPrice values and skips nulls; rows of 120.5 and 79.5 show "200.00". A
            ' total of zero shows ".00", because the "#" placeholder drops a zero integer part.
            For i As Integer = 0 To Table.Rows.Count - 1
                If Not IsDBNull(Table.Rows(i).Item("TotalPrice")) Then
                    TotalPrice = TotalPrice + Table.Rows(i).Item("TotalPrice")
                End If
            Next
            Cust_TotalInv.Text = TotalPrice.ToString("#.00")
            nPointCardNumber = POSBuissnes.Contract.SelectPointsCardNumber(txtCustNo.Text)

            ' An empty card number shows the create caption in red; a non-empty one switches both
            ' buttons to their print captions.
            If nPointCardNumber = "" Then
                Btn_PointCard.Text = SharedFunction.ChangeMessages("CreatePointsCard")
                Btn_PointCard.ForeColor = System.Drawing.Color.Red

            ElseIf nPointCardNumber.ToString.Length > 0 Then
                Btn_PointCard.Text = SharedFunction.ChangeMessages("SavePrintCard")
                Btn_PointCardAsVisaNumber.Text = SharedFunction.ChangeMessages("SavePrintCardAsVisaNo")
                tbPointCardAsVisaNumber.Clear()

            Else
                tbPointCardAsVisaNumber.Clear()
                Btn_PointCard.Text = SharedFunction.ChangeMessages("PrintCard")
                tbPointCardAsVisaNumber.Clear()
            End If
        Else
            ClearComponetns()
        End If
        ' Runs for found and missing records alike, so the box ends with whatever
        ' SelectPointsCardNumber returns.
        tbPointCardAsVisaNumber.Text = POSBuissnes.Contract.SelectPointsCardNumber(Me.txtCustNo.Text)

    End Sub
    Private Sub ClearComponetns()
        txtCustName.Clear()
        txtCustAddress.Clear()
        txtCustPhone.Clear()
        txtCustFax.Clear()
        txtCustEMail.Clear()
        txtContactEmail.Clear()
        txtContactMob.Clear()
        txtContactName.Clear()
        txtContactSSN.Clear()
        txtCustSSN.Clear()
        txtDiscount.Text = 0
        txtMax.Text = 0
        txtNotes.Clear()
        CB_NeedStamp.Checked = False
        ' Assumes the price combo is already filled; on an empty list, setting index 0 throws.
        cmbTypePrice.SelectedIndex = 0
        CB_CustDefine.Checked = False
        Dp_register.Text = Format(Date.Now, "dd/MM/yyyy")
        DTP_StartContract.Text = Format(Date.Now, "dd/MM/yyyy")
        ' The end date is set to one year after the start date. It goes through CStr and Text, so
        ' it depends on the current culture's date format.
        DTP_EndContract.Text = CStr(DTP_StartContract.Value.AddYears(1))
    End Sub
    Private Sub txtCustName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtDiscount.KeyPress, txtMax.KeyPress, cmbCustStatus.KeyPress, _
        cmbPayType.KeyPress, txtCustName.KeyPress, txtContactName.KeyPress, _
        txtContactSSN.KeyPress, _
        txtContactMob.KeyPress, txtCustPhone.KeyPress, _
        txtCustAddress.KeyPress, txtCustFax.KeyPress, txtCustEMail.KeyPress, _
        cmbCustGrp.KeyPress, cmbTaxType.KeyPress, txtNotes.KeyPress, _
        CB_NeedStamp.KeyPress, txtCustNo.KeyPress
        ' Character 13 is Enter; it is turned into a Tab so that Enter moves to the next control.
        If CShort(Asc(e.KeyChar)) = 13 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Returns True on the first failed check, after showing its message and focusing the field,
    ''' and returns False when every check passes; callers abort on True.
    ''' </summary>
    Private Function Validation() As Boolean
        If txtCustPhone.Text.Trim <> "" Then
            ' The phone number is optional, but when given it must be 7 to 14 characters after
            ' trimming: "123456" is rejected and "1234567" passes.
            If Not (Trim(txtCustPhone.Text).Length >= 7 And Trim(txtCustPhone.Text).Length < 15) Then
                Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("Numberofphonenumbersmustbelargerthan6digits"), False, 0)
                frmMsg.ShowDialog()
                txtCustPhone.Focus()
                txtCustPhone.SelectAll()
                Return True
            End If
        End If
        If CheckEmptyText(txtCustNo) Then
            Return True
        ElseIf Not IsNumeric(txtCustNo.Text) Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            frmMsg.ShowDialog()
            txtCustNo.Focus()
            txtCustNo.SelectAll()
            Return True
        ElseIf CheckEmptyText(txtCustName) Then
            Return True
        ElseIf cmbCustGrp.SelectedValue = -1 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("PleaseChoosemainCategory"), False, 0)
            frmMsg.ShowDialog()
            cmbCustGrp.Focus()
            Return True
        ElseIf cmbCustStatus.SelectedValue = -1 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("PleaseChooseCustomerStatus"), False, 0)

            frmMsg.ShowDialog()
            cmbCustStatus.Focus()
            Return True
        ElseIf cmbPayType.SelectedValue = -1 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("PleaseChoosePaymentType"), False, 0)

            frmMsg.ShowDialog()
            cmbPayType.Focus()

            Return True
        ElseIf CheckEmptyText(txtMax) Then
            Return True
        ElseIf Not IsNumeric(txtMax.Text) Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("PleaseChooseNumbersOnly"), False, 0)
            frmMsg.ShowDialog()
            txtMax.Focus()
            txtMax.SelectAll()
            Return True
        ElseIf CheckEmptyText(txtDiscount) Then
            Return True
        ElseIf Not IsNumeric(txtDiscount.Text) Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("PleaseChooseNumbersOnly"), False, 0)

            frmMsg.ShowDialog()

            txtDiscount.Focus()
            txtDiscount.SelectAll()
            Return True
        ElseIf CDbl(txtDiscount.Text) > 100 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("DiscountmayNOTbemorethan100"), False, 0)
            frmMsg.ShowDialog()
            txtDiscount.Focus()
            txtDiscount.SelectAll()
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens a new group window unless an MDI child named "frmCustomerGroup" is already open;
        ' an open one is activated by IsLoaded. The global flag is set before the window is shown.
        If IsLoaded("frmCustomerGroup") = False Then
            gCustomerForm = True
            Dim f As New frm_ContractGroup()
            f.MdiParent = Me.MdiParent
            f.Show()
        End If
    End Sub
    ''' <summary>
    ''' Searches the parent's MDI children by Name, restores and activates a match, and returns
    ''' True. Any exception, such as this form having no parent, gives False.
    ''' </summary>
    Private Function IsLoaded(ByVal FormName As String) As Boolean
        Try
            IsLoaded = False
            For Each ChildForm As Form In Me.ParentForm.MdiChildren
                If ChildForm.Name = FormName Then
                    ' The window is set to Normal whenever it shows a minimize or maximize box, so
                    ' a minimized match is brought back.
                    If ChildForm.MinimizeBox = True Or ChildForm.MaximizeBox = True Then
                        ChildForm.WindowState = FormWindowState.Normal
                    End If
                    ChildForm.Activate()
                    IsLoaded = True
                    Exit Function
                End If
            Next
        Catch ex As Exception
            IsLoaded = False
        End Try
    End Function
    Private Sub txtContactEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactEmail.KeyPress
        If CShort(Asc(e.KeyChar)) = 13 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Runs on every repaint, but only the first paint moves focus to the phone box.
    ''' </summary>
    Private Sub frmCustomer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If PhoneFocusSet Then Exit Sub
        PhoneFocusSet = True
        txtCustPhone.Focus()
    End Sub
    Private Sub txtCustPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustPhone.Validating
        Try
            ' Looks up the typed phone when the box loses focus and puts the found number in
            ' txtCustNo, which loads the whole record. When there is no match, Rows(0) throws and
            ' the empty Catch leaves the form as it is; e.Cancel is never set, so focus always
            ' moves on.
            If Not txtCustPhone.Text = "" Then
                Dim ds As DataSet = POSBuissnes.Contract.GetCustomerInformations_ByPhone(txtCustPhone.Text)
                txtCustNo.Text = ds.Tables(0).Rows(0).Item(0).ToString

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmFrontOffice
        frm.PhoneNO.Text = txtCustPhone.Text
    End Sub
    Private Sub Cmb_D_Customer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_D_Customer.SelectedIndexChanged
        ' Copies the chosen referrer into txt_D_No, which both save paths read.
        txt_D_No.Text = Cmb_D_Customer.SelectedValue.ToString

    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_CustDefine.CheckedChanged
        If CB_CustDefine.Checked = True Then

        Else
            ' Unchecking reloads the referrer list through Client_Identifier, locks the combo and
            ' resets the referrer to 0. Checking the box is handled by EnableControls, which
            ' already enabled the combo.
            Client_Identifier(Cmb_D_Customer)
            Cmb_D_Customer.Enabled = False
            txt_D_No.Text = 0
        End If
    End Sub
    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The shared User_Tree value is set before the modal tree window opens, and its ID box is
        ' filled from the same value.
        User_Tree = txtCustNo.Text
        Using frm_CustomerTreeHom As New frm_CustomerTree
            frm_CustomerTreeHom.txt_CustID.Text = User_Tree
            frm_CustomerTreeHom.ShowDialog()
            frm_CustomerTreeHom.Dispose()
        End Using
    End Sub
    Private Sub Btm_TreeSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btm_TreeSetting.Click
        ' The settings window gets the current number in the same way as the tree window.
        User_Tree = txtCustNo.Text
        Using frm_CustomerTre As New frm_CustomerTree_Settinges
            frm_CustomerTre.txtUser_Tree.Text = User_Tree
            frm_CustomerTre.ShowDialog()
            frm_CustomerTre.Dispose()
        End Using
    End Sub

    Private Sub BomGift_Click(sender As Object, e As EventArgs) Handles BomGift.Click
        Dim NewValue As Decimal
        Dim Bomed As Decimal
        Dim gift As Decimal
        ' Runs only when the total is non-zero. gift ends as column 2 of the last grid row, or 0
        ' for an empty grid. For example, a total of 500 and a last gift of 300 records 200
        ' together with 500, then reloads the gift grid.
        If Val(Cust_TotalInv.Text) <> 0 Then
            For i As Integer = 0 To DG_CustGift.RowCount - 1
                gift = DG_CustGift.Item(2, i).Value
            Next
            NewValue = Val(Cust_TotalInv.Text) - gift
            If Not NewValue = 0 Then
                Bomed = Val(Cust_TotalInv.Text)
                POSBuissnes.Contract.InsertCust_Gift(CInt(txtCustNo.Text), NewValue, Bomed, Date.Now)
                Dim CustGift As DataSet = POSBuissnes.Contract.CustomerGiftTabel_ByID(Val(txtCustNo.Text))
                DG_CustGift.DataSource = CustGift.Tables(0)
            End If
        End If

    End Sub
    Function GetRandomNumber(ByVal Low As Object, ByVal High As Object) As Integer
        While True
            ' Random.Next excludes its upper bound, so High + 1 makes High itself reachable: 10000
            ' to 999988 here.
            nRendumNumber = objRandom.Next(CInt(Low), CInt(High + 1))
            Dim CopySrl As Integer = POSBuissnes.Contract.SelectCountPointsCardNumber(CStr(nRendumNumber))
            ' A number already in use is redrawn. A count of -1 shows a message and returns -1,
            ' which every caller checks before using the result.
            If CopySrl > 0 Then
                Continue While
            End If
            If CopySrl = -1 Then
                ShowMessageFunction("الرجاء مراجعه مسؤول النظام تعذر الحصول على رقم جديد للمستخدم")
                Return -1
            End If
            Exit While
        End While
        Return nRendumNumber
    End Function

    Private Sub btnPointCard_Click(sender As Object, e As EventArgs) Handles Btn_PointCard.Click
        Dim nCustomerID As Integer
        Dim RandomNumber As Integer
        ' A new number is drawn only when the card box is empty; a filled box does nothing.
        If txtCustNo.Text = String.Empty Then
            ShowMessageFunction("الرجاء اختيار العميل")
        ElseIf tbPointCardAsVisaNumber.Text = "" Then

            If Opr = 1 Then
                ' The ID is captured before Save, because a successful add clears txtCustNo.
                nCustomerID = CInt(txtCustNo.Text)
                RandomNumber = GetRandomNumber(10000, 999988)
                If RandomNumber = -1 Then Exit Sub
                tbPointCardAsVisaNumber.Text = RandomNumber
                btn_StripSave.PerformClick()
                ' AddNewRecord clears txtCustNo only after a successful save, so the empty box
                ' confirms the add before printing.
                If Result = 0 AndAlso txtCustNo.Text = "" Then PrintPointsCardNumber(nCustomerID)

            ElseIf Opr = 2 Then
                nCustomerID = CInt(txtCustNo.Text)
                RandomNumber = GetRandomNumber(10000, 999988)
                If RandomNumber = -1 Then Exit Sub
                tbPointCardAsVisaNumber.Text = RandomNumber
                ' In edit mode the card is stored first, then Save runs the full update and the
                ' card is printed for the kept ID.
                If POSBuissnes.Contract.UpdateCustomerPointsCard(CInt(Me.txtCustNo.Text), RandomNumber.ToString) Then
                    btn_StripSave.PerformClick()
                    PrintPointsCardNumber(nCustomerID)
                End If
            End If
        Else

        End If
    End Sub

    Private Sub btnPointCardAsVisaNumber_Click(sender As Object, e As EventArgs) Handles Btn_PointCardAsVisaNumber.Click
        If Not txtCustName.Text.Trim = "" Then
            If Not tbPointCardAsVisaNumber.Text.Trim = "" Then
                nPointCardNumber = POSBuissnes.Contract.SelectPointsCardNumber(txtCustNo.Text)
                ' nPointCardNumber is a string compared with numbers, so these branches rely on
                ' run-time conversion. Only the 0 case assigns the typed number.
                If nPointCardNumber = -1 Then
                    ShowMessageFunction("الرجاء مراجعه مسؤول النظام من اجل تفعيل نظام النقاط للزبون")
                ElseIf nPointCardNumber = 0 Then
                    Dim CopySrl As Integer = POSBuissnes.Contract.SelectCountPointsCardNumber(tbPointCardAsVisaNumber.Text.Trim)
                    ' The typed number is refused if its count is above 0, and a count of -1 is
                    ' reported as a lookup failure.
                    If CopySrl > 0 Then
                        ShowMessageFunction("رقم البطاقة مستخدم من قبل الرجاء ادخال رقم اخر")
                        tbPointCardAsVisaNumber.SelectAll()
                        tbPointCardAsVisaNumber.Focus()
                    ElseIf CopySrl = -1 Then
                        ShowMessageFunction("الرجاء مراجعه مسؤول النظام تعذر الحصول على رقم جديد للمستخدم")
                    Else
                        ' The customer is updated before the card row is added; a failure at
                        ' either step shows its own message and stops.
                        If POSBuissnes.Contract.UpdateCustomerPointsCard(CInt(Me.txtCustNo.Text), Me.tbPointCardAsVisaNumber.Text) Then
                            If POSBuissnes.Contract.AddNewPointCard(Me.tbPointCardAsVisaNumber.Text) Then
                                PrintPointsCardNumber(txtCustNo.Text)
                                tbPointCardAsVisaNumber.Clear()
                                tbPointCardAsVisaNumber.Clear()
                                Btn_PointCard.Text = "طباعه رقم البطاقه"
                            Else
                                ShowMessageFunction("فشل اضافة رقم بطاقه النقاط")
                            End If
                        Else
                            ShowMessageFunction("فشل تحديث بيانات المستخدم الرجاء مراجعه مسؤول النظام")
                        End If
                    End If
                Else

                End If
            Else
                ShowMessageFunction("الرجاء ادخال رقم بطاقه الزبون ")
                tbPointCardAsVisaNumber.Clear()
                tbPointCardAsVisaNumber.Focus()
            End If
        Else
            ShowMessageFunction("الرجاء اختيار العميل")
        End If
    End Sub
    Private Sub PrintPointsCardNumber(ByVal CustID As Object)

        ShowMessageFunction("جـــــــــاري الطبـــــاعـــه")
        ' Reloads the record so the printout uses the stored PointsCard and Cust_Name rather than
        ' the box contents; the current user ID goes to the report.
        Dim ds As DataSet = POSBuissnes.Contract.GetCustomerInformations_ByID(CInt(CustID))
        PrintCrystalReport.PrintBarcodePointsCard(ds.Tables(0).Rows(0).Item("PointsCard").ToString, ds.Tables(0).Rows(0).Item("Cust_Name").ToString, variables.User_ID)

    End Sub
    Private Sub txtCustName_Enter(sender As Object, e As EventArgs) Handles txtCustName.Enter
        Try
            ' Switches the keyboard input language to match the interface when the name box is
            ' entered; any error is ignored.
            If InterfaceLanguage = InterfaceArabic Then
                ChangeLang("Ar")
            Else
                ChangeLang("En")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DTP_EndContract_ValueChanged(sender As Object, e As EventArgs) Handles DTP_EndContract.ValueChanged
        Try
            ' An end date later than now hides the expiry label and colours the selected node
            ' black; otherwise the label is shown and the node turns brown. The Catch absorbs
            ' errors such as having no selected node.
            If CDate(DTP_EndContract.Text) > Date.Now Then
                lbl_EndContract.Visible = False
                TreeCustomer.SelectedNode.ForeColor = Color.Black
            Else
                lbl_EndContract.Visible = True
                TreeCustomer.SelectedNode.ForeColor = Color.Brown
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
