' Maintains the till's customer records: a tree of customer groups and their customers on one
' side, and an edit panel for one customer on the other. Typing or assigning a customer number in
' txtCustNo is the central path, because its TextChanged handler fetches that customer and fills
' every field, so tree selection, phone lookup and the New button all work by writing that box.
' The Opr field remembers whether Save should insert (1) or modify (2). EnableControls and
' DisableControls switch between edit and view mode and toggle the toolbar buttons as a pair. A
' caller can set CloseWhenSave and then read isDoneAndSave and CustomerIDReturn after the form
' closes.
Imports POSBuissnes
Public Class frm_InvoiceCustomer
    Public Pn As String
    ''' <summary>
    ''' Save mode: 1 inserts a new customer and 2 updates the shown one. Any other value makes Save
    ''' do nothing. Load sets it to 1 through btnNew_Click.
    ''' </summary>
    Dim Opr As Integer
    ''' <summary>
    ''' Customer number handed back to the caller: the saved number after an insert or update, and 1
    ''' after a delete.
    ''' </summary>
    Public CustomerIDReturn As String
    ''' <summary>
    ''' When True, a successful save or delete closes the form and raises isDoneAndSave. At load it
    ''' also locks the tax type combo.
    ''' </summary>
    Public CloseWhenSave As Boolean = False
    Public isDoneAndSave As Boolean = False
    ''' <summary>
    ''' Ensures the phone box is focused only on the first Paint, not on every repaint.
    ''' </summary>
    Dim PhoneFocusSet As Boolean = False

    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so it executes before the designer
    ''' creates the controls.
    ''' </summary>
    Public Sub New()

        ChangeLayoutLanguage()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub FillTypePrice()

        ' Price types are bound first so that ClearComponetns can select index 0. That call needs
        ' at least one row here.
        Me.cmbTypePrice.DataSource = POSBuissnes.Rest.GetPriceType(False)

        ' The same ValueMember Price_ID is used in both languages; only the displayed description
        ' column changes.
        If (InterfaceLanguage = InterfaceArabic) Then
            Me.cmbTypePrice.DisplayMember = "PriceDecAr"
        Else
            Me.cmbTypePrice.DisplayMember = "PriceDecEn"
        End If
        Me.cmbTypePrice.ValueMember = "Price_ID"

    End Sub

    Private Sub frmInvoiceCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip2)
        ' The combos are filled before btnNew_Click runs below, because it sets SelectedIndex 0 on
        ' the status and pay type combos and would fail on empty lists.
        FillCustomerGroupsCombos(cmbCustGrp)
        FillTypePrice()
        FillCustomerGroupStatusCombos(cmbCustStatus)
        FillTaxCombos(cmbTaxType)

        FillPaymentTypeCombos(cmbPayType)
        Load_TreeCustomer()
        ' Opens in new-record mode with the next free customer number already proposed.
        btnNew_Click(sender, e)
        ' This must follow btnNew_Click, because that call enables every edit control, including
        ' the tax combo.
        cmbTaxType.Enabled = Not CloseWhenSave
        ' Setting the phone text does not raise Validating. The lookup by phone runs only when
        ' focus later leaves the box.
        Me.txtCustPhone.Text = variables.Cphone
        Client_Identifier(Cmb_D_Customer)
        CheckBox1.Checked = False
        Cmb_D_Customer.Enabled = False
        txt_D_No.Text = 0
        Me.Dp_register.Text = Format(Date.Now, "dd/MM/yyyy")

        ' Moves the form to the top edge of the screen and keeps its horizontal position.
        If bSysIsAutoRepair = True Then
            StartPosition = FormStartPosition.Manual
            Location = New Point(Location.X, 0)
        End If
        ChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' Builds one red root node per customer group: column 1 is the text and column 0, the group
    ''' ID, is the Tag. Under each root it adds that group's customers: column 3 is the text and
    ''' column 0, the customer ID, is the Tag. It runs one customer query per group and rebuilds the
    ''' tree from scratch each time.
    ''' </summary>
    Private Sub Load_TreeCustomer()

        TreeCustomer.Nodes.Clear()
        Dim G_DataSet As DataSet = POSBuissnes.CustomerGroup.GetAll_CustomerGroupInformations(variables.CompID, variables.LocalBranchNo)
        Dim I_DataSet As DataSet
        For i As Integer = 0 To G_DataSet.Tables(0).Rows.Count - 1
            Dim NewNode As New TreeNode(G_DataSet.Tables(0).Rows(i)(1).ToString)
            NewNode.Tag = G_DataSet.Tables(0).Rows(i)(0).ToString
            I_DataSet = POSBuissnes.Customer.GetCustomer_ByGroupID(G_DataSet.Tables(0).Rows(i)(0), CompID, LocalBranchNo.ToString)
            For n As Integer = 0 To I_DataSet.Tables(0).Rows.Count - 1
                Dim Node As New TreeNode(I_DataSet.Tables(0).Rows(n)(3).ToString)
                Node.Tag = I_DataSet.Tables(0).Rows(n)(0).ToString
                NewNode.Nodes.Add(Node)
            Next
            TreeCustomer.Nodes.Add(NewNode)
            NewNode.ForeColor = Color.Red
        Next

    End Sub

    Private Sub TreeCustomer_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCustomer.AfterSelect
        If TreeCustomer.SelectedNode.Tag >= 1 Then
            DisableControls()
        End If
        Dim RS As DataSet
        ' The lookup runs for every node. For a root node it uses the group ID as a customer ID,
        ' and the branch below ignores that result.
        RS = POSBuissnes.Customer.GetCustomerInformations_ByID(CInt(TreeCustomer.SelectedNode.Tag), CompID, LocalBranchNo)
        ' A group node clears the panel, disables Update and Delete, and preselects that group in
        ' the combo so a following New starts in it.
        If TreeCustomer.SelectedNode.Level = 0 Then
            Me.txtCustNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
            Me.cmbCustGrp.SelectedValue = Val(TreeCustomer.SelectedNode.Tag)
        ElseIf RS.Tables(0).Rows.Count = 0 Or TreeCustomer.SelectedNode.Level = 0 Then
            Me.txtCustNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            ' Writing the number fires txtCustNo_TextChanged, which loads all the customer's
            ' fields into the panel.
            Me.txtCustNo.Text = RS.Tables(0).Rows(0).Item(0).ToString
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        Me.txtCustNo.Clear()
        ClearComponetns()
        Me.txtCustNo.Enabled = True
        Me.txtDiscount.Text = 0
        Me.txtMax.Text = 0
        Me.cmbCustStatus.SelectedIndex = 0
        Me.cmbPayType.SelectedIndex = 0
        ' Proposes the last serial plus one. For example, a last serial of 57 gives 58. Since no
        ' customer 58 exists yet, the TextChanged lookup finds no row and clears the fields.
        Me.txtCustNo.Text = Val(POSBuissnes.Customer.GetLastSrl_Customer(CompID, LocalBranchNo)) + 1
        Me.txtCustNo.SelectAll()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        ' The customer number is the key passed to ModifyCustomer, so it is locked while editing.
        ' Delete is disabled so the record cannot be removed mid-edit.
        Me.txtCustNo.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click

        DeleteRecord()
        Me.txtCustNo.Clear()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        If Opr = 1 Then
            CustomerIDReturn = txtCustNo.Text
            ' Validation returns True when a check fails, so True here aborts the save.
            If Validation() = True Then Exit Sub
            AddNewRecord()
            ' A successful save ends in DisableControls, which disables the Save button. A
            ' disabled Save button therefore signals success. After a failure result Save stays
            ' enabled and the form stays open.
            If CloseWhenSave = True AndAlso Not btn_StripSave.Enabled Then
                isDoneAndSave = True
                Me.Close()
            End If
        ElseIf Opr = 2 Then
            CustomerIDReturn = txtCustNo.Text
            ' No validation is done here because UpdateRecord validates before asking for
            ' confirmation.
            UpdateRecord()
            ' If the user declines the update confirmation, the controls stay in edit mode and
            ' Save stays enabled, so the form does not close.
            If CloseWhenSave = True AndAlso Not btn_StripSave.Enabled Then
                isDoneAndSave = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        Me.txtCustNo.Clear()
        ClearComponetns()
        Load_TreeCustomer()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub AddNewRecord()
        ' The argument order differs from ModifyCustomer: here the address comes before the phone
        ' and fax. Trailing zeros and empty strings fill fields this form does not edit; the company
        ' and branch are the till's, as the customer card passes them.
        Dim CustomerObj As New POSBuissnes.Customer(CType(txtCustNo.Text, Integer), CType(cmbCustGrp.SelectedValue, Integer), txtCustSSN.Text, Me.txtCustName.Text, txtCustAddress.Text, txtCustPhone.Text, txtCustFax.Text, txtCustEMail.Text, txtNotes.Text, txtContactName.Text, txtContactSSN.Text, txtContactMob.Text, txtContactEmail.Text, Val(txtMax.Text), cmbCustStatus.SelectedValue, Val(txtDiscount.Text), CInt(Me.cmbPayType.SelectedValue), Me.CB_NeedStamp.Checked, Me.cmbTaxType.SelectedValue, Me.cmbTypePrice.SelectedValue, CInt(txt_D_No.Text), CDate(Dp_register.Text), "", CDate(Me.DTP_StartContract.Text), CDate(Me.DTP_EndContract.Text), 0, 0, 0, LocalBranchNo, "", "", 0, 0, 0, 0, "", "", CompID, "")
        ' Result 0 shows a success message. Result 1 shows a failure message and returns with the
        ' panel still editable. Result -1 shows nothing but still resets the panel and reloads the
        ' tree below.
        Dim Result As Integer = CustomerObj.SaveCustomer
        If Result = 0 Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0)
            MsgFrm.ShowDialog()
        ElseIf Result = -1 Then
        ElseIf Result = 1 Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            MsgFrm.ShowDialog()
            Exit Sub
        End If
        DisableControls()
        ClearComponetns()
        Call Load_TreeCustomer()
        Me.txtCustNo.Clear()
    End Sub

    Private Sub UpdateRecord()

        If Validation() = True Then
            Exit Sub
        End If
        Dim Ans As MsgBoxResult
        ' The confirmation defaults to No (Button2), so pressing Enter does not modify the record.
        Ans = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If Ans = MsgBoxResult.Yes Then
            POSBuissnes.Customer.ModifyCustomer(CType(txtCustNo.Text, Integer), CType(cmbCustGrp.SelectedValue, Integer), txtCustSSN.Text, txtCustName.Text, txtCustPhone.Text, txtCustFax.Text, txtCustAddress.Text, txtCustEMail.Text, txtNotes.Text, txtContactName.Text, txtContactSSN.Text, txtContactMob.Text, txtContactEmail.Text, Val(txtMax.Text), cmbCustStatus.SelectedValue, Val(txtDiscount.Text), CInt(Me.cmbPayType.SelectedValue), Me.CB_NeedStamp.Checked, Me.cmbTaxType.SelectedValue, Me.cmbTypePrice.SelectedValue, CInt(txt_D_No.Text), CDate(Dp_register.Text), "", CDate(Me.DTP_StartContract.Text), CDate(Me.DTP_EndContract.Text), 0, 0, 0, 0, "", "", 0, 0, 0, 0, "")

            Dim MsgFrm As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            MsgFrm.ShowDialog()
            ClearComponetns()
            DisableControls()
            Call Load_TreeCustomer()
            Me.txtCustNo.Clear()
        End If
    End Sub

    Private Sub DeleteRecord()

        ' Only customer nodes (level 1) can be deleted. With a group node selected, Delete does
        ' nothing. The number removed comes from txtCustNo, not from the node's Tag.
        If TreeCustomer.SelectedNode.Level = 1 Then
            ' Customer number 1 is never removed; it gets a refusal message instead.
            If Not Val(txtCustNo.Text) = 1 Then
                Dim Ans As MsgBoxResult
                Ans = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

                If Ans = MsgBoxResult.Yes Then
                    POSBuissnes.Customer.RemoveCustomer(Val(txtCustNo.Text), CompID, LocalBranchNo)
                    Dim MsgFrm As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                    MsgFrm.ShowDialog()
                    CustomerIDReturn = 1
                    ' With CloseWhenSave set, the form closes at this point. The clear and tree
                    ' reload that follow run on the closed form.
                    If CloseWhenSave = True Then
                        isDoneAndSave = True
                        Me.Close()
                    End If
                    ClearComponetns()
                    DisableControls()
                    Call Load_TreeCustomer()
                End If

            Else
                Dim MsgFrm As New frm_Msg(ChangeMessages("Maynotdeletetheclientcach"), False, 0)
                MsgFrm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edit mode: unlocks every customer field through DisableButtons, locks New and Exit, and
    ''' enables Save. Update and Delete keep whatever state they had.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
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
    End Sub

    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub


    ''' <summary>
    ''' View mode: locks every customer field through EnableButtons. Only New and Exit stay usable
    ''' until a tree selection enables Update and Delete.
    ''' </summary>
    Private Sub DisableControls()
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
    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    Private Sub txtCustNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustNo.TextChanged
        ' This runs on every change, including each keystroke and each programmatic assignment.
        ' Val turns empty or non-numeric text into 0 before the lookup. When a row is found,
        ' columns 1 to 21 map in order onto the panel's fields.
        Dim RS As DataSet = POSBuissnes.Customer.GetCustomerInformations_ByID(CInt(Val(txtCustNo.Text)), CompID, LocalBranchNo)
        If RS.Tables(0).Rows.Count > 0 Then
            Me.cmbCustGrp.SelectedValue = RS.Tables(0).Rows(0).Item(1).ToString
            Me.txtCustSSN.Text = RS.Tables(0).Rows(0).Item(2).ToString
            Me.txtCustName.Text = RS.Tables(0).Rows(0).Item(3).ToString
            Me.txtCustAddress.Text = RS.Tables(0).Rows(0).Item(4).ToString
            Me.txtCustPhone.Text = RS.Tables(0).Rows(0).Item(5).ToString
            Me.txtCustFax.Text = RS.Tables(0).Rows(0).Item(6).ToString
            Me.txtCustEMail.Text = RS.Tables(0).Rows(0).Item(7).ToString
            Me.txtNotes.Text = RS.Tables(0).Rows(0).Item(8).ToString
            Me.txtContactName.Text = RS.Tables(0).Rows(0).Item(9).ToString
            Me.txtContactSSN.Text = RS.Tables(0).Rows(0).Item(10).ToString
            Me.txtContactMob.Text = RS.Tables(0).Rows(0).Item(11).ToString
            Me.txtContactEmail.Text = RS.Tables(0).Rows(0).Item(12).ToString
            Me.txtMax.Text = RS.Tables(0).Rows(0).Item(13).ToString
            Me.cmbCustStatus.SelectedValue = RS.Tables(0).Rows(0).Item(14).ToString
            Me.txtDiscount.Text = RS.Tables(0).Rows(0).Item(15).ToString
            Me.cmbPayType.SelectedValue = RS.Tables(0).Rows(0).Item(16).ToString
            ' The column text is converted implicitly to Boolean, so it must read as a Boolean
            ' value such as True or False.
            Me.CB_NeedStamp.Checked = RS.Tables(0).Rows(0).Item(17).ToString
            Me.cmbTaxType.SelectedValue = CInt(RS.Tables(0).Rows(0).Item(18).ToString)
            Me.cmbTypePrice.SelectedValue = CInt(RS.Tables(0).Rows(0).Item(19).ToString)
            ' Column 20 holds the linked customer number, where 0 means none. Checking CheckBox1
            ' fires its handler, which enables the linked-customer combo. txt_D_No is then set
            ' explicitly so that it matches the stored value.
            If CInt(RS.Tables(0).Rows(0).Item(20).ToString) <> 0 Then
                Me.Cmb_D_Customer.SelectedValue = CInt(RS.Tables(0).Rows(0).Item(20).ToString)
                CheckBox1.Checked = True
                txt_D_No.Text = CInt(RS.Tables(0).Rows(0).Item(20).ToString)
            Else
                CheckBox1.Checked = False
            End If
            Me.Dp_register.Value = RS.Tables(0).Rows(0).Item(21)

        Else
            ' An unknown number only clears the text fields. The number itself stays, so a new
            ' customer can be typed under it.
            ClearComponetns()
        End If

    End Sub

    ''' <summary>
    ''' Resets the detail fields only. txtCustNo and the group, status, pay type and tax combos keep
    ''' their values. Unchecking CheckBox1 runs its handler, which resets the linked-customer combo
    ''' and sets txt_D_No to 0.
    ''' </summary>
    Private Sub ClearComponetns()
        Me.txtCustName.Clear()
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
        Me.cmbTypePrice.SelectedIndex = 0
        CheckBox1.Checked = False
        Me.Dp_register.Text = Format(Date.Now, "dd/MM/yyyy")
    End Sub

    Private Sub txtCustName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustName.KeyPress, txtCustNo.KeyPress, txtContactSSN.KeyPress, txtContactName.KeyPress, txtNotes.KeyPress, txtMax.KeyPress, txtDiscount.KeyPress, cmbCustStatus.KeyPress, txtContactMob.KeyPress, txtCustSSN.KeyPress, txtCustEMail.KeyPress, txtCustFax.KeyPress, txtCustPhone.KeyPress, txtCustAddress.KeyPress, cmbCustGrp.KeyPress, CB_NeedStamp.KeyPress, cmbPayType.KeyPress, cmbTaxType.KeyPress
        Dim keyAscii As Short
        keyAscii = Asc(e.KeyChar)
        ' The Enter key (character 13) moves focus to the next control, as Tab would.
        If keyAscii = 13 Then SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Checks the fields in order and stops at the first failure, focusing that control and
    ''' returning True. Where CheckEmptyText reports an empty box, it returns True without showing a
    ''' message itself.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(Me.txtCustNo) = True Then Return True
        If Not IsNumeric(Me.txtCustNo.Text) Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            MsgFrm.ShowDialog()
            Me.txtCustNo.Focus()
            Me.txtCustNo.SelectAll()
            Return True
        End If
        If CheckEmptyText(Me.txtCustName) = True Then Return True
        ' A group, status or pay type combo with SelectedValue -1 counts as no choice made.
        If Me.cmbCustGrp.SelectedValue = -1 Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("PleaseChoosemainCategory"), False, 0)
            MsgFrm.ShowDialog()
            Me.cmbCustGrp.Focus()
            Return True
        End If
        If Me.cmbCustStatus.SelectedValue = -1 Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("PleaseChooseCustomerStatus"), False, 0)
            MsgFrm.ShowDialog()
            Me.cmbCustStatus.Focus()
            Return True
        End If
        If Me.cmbPayType.SelectedValue = -1 Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("PleaseChoosePaymentType"), False, 0)
            MsgFrm.ShowDialog()
            Me.cmbPayType.Focus()
            Return True
        End If
        If CheckEmptyText(Me.txtMax) = True Then Return True
        If Not IsNumeric(Me.txtMax.Text) Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("PleaseChooseNumbersOnly"), False, 0)
            MsgFrm.ShowDialog()
            Me.txtMax.Focus()
            Me.txtMax.SelectAll()
            Return True
        End If

        If CheckEmptyText(Me.txtDiscount) = True Then Return True
        If Not IsNumeric(Me.txtDiscount.Text) Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("PleaseChooseNumbersOnly"), False, 0)
            MsgFrm.ShowDialog()
            Me.txtDiscount.Focus()
            Me.txtDiscount.SelectAll()
            Return True
        End If


        ' Values above 100 are rejected; 100 itself passes. The IsNumeric check above guarantees
        ' that CDbl succeeds.
        If CDbl(Me.txtDiscount.Text) > 100 Then
            Dim MsgFrm As New frm_Msg(ChangeMessages("DiscountmayNOTbemorethan100"), False, 0)
            MsgFrm.ShowDialog()
            Me.txtDiscount.Focus()
            Me.txtDiscount.SelectAll()
            Return True
        End If
        Return False
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ll_CustGroup.LinkClicked
        ' Sets the global flag before opening the group form without waiting for it. New groups
        ' appear in the tree only after Refresh.
        gCustomerForm = True
        Dim CustomerFrom As New frm_InvoiceCustomerGroup
        CustomerFrom.Show()
    End Sub

    ''' <summary>
    ''' txtContactEmail is not in the shared Enter handler's list, so this handler gives it the same
    ''' Enter-to-Tab behaviour.
    ''' </summary>
    Private Sub txtContactEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactEmail.KeyPress
        Dim keyAscii As Short
        keyAscii = Asc(e.KeyChar)
        If keyAscii = 13 Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub frmInvoiceCustomer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Focus is set on the first paint, once the form is visible; the flag stops later repaints
        ' from stealing focus back.
        If PhoneFocusSet Then Exit Sub
        PhoneFocusSet = True
        txtCustPhone.Focus()
    End Sub

    Private Sub txtDiscount_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.RightToLeftChanged

    End Sub

    Private Sub txtDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscount.TextChanged

    End Sub

    Private Sub txtCustPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustPhone.TextChanged

    End Sub

    Private Sub txtCustPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustPhone.Validating
        Try
            ' An empty result makes Rows(0) throw, and the empty Catch absorbs it, so an unknown
            ' phone leaves the number unchanged. A match writes the number, which loads that
            ' customer through TextChanged.
            Dim Rs As DataSet = POSBuissnes.Customer.GetCustomerInformations_ByPhone(txtCustPhone.Text, variables.CompID, variables.LocalBranchNo)
            Me.txtCustNo.Text = Rs.Tables(0).Rows(0).Item(0).ToString
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmbCustStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustStatus.SelectedIndexChanged
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Sale.Click
        Dim Obj_Arest As New frmFrontOffice
        ' Writes the phone into the default instance of frmFrontOffice, not into the instance
        ' created on the line above.
        frmFrontOffice.PhoneNO.Text = txtCustPhone.Text
        frmFrontOffice.PhoneNO.Focus()
    End Sub

    ''' <summary>
    ''' Unchecking reloads and disables the linked-customer combo and stores 0 as the link. Checking
    ''' enables the combo and copies its current selection, if there is one, into txt_D_No.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = False Then
            Client_Identifier(Cmb_D_Customer)
            Cmb_D_Customer.Enabled = False
            txt_D_No.Text = 0

        Else
            Cmb_D_Customer.Enabled = True
            If Cmb_D_Customer.SelectedValue IsNot Nothing Then txt_D_No.Text = Cmb_D_Customer.SelectedValue.ToString
        End If
    End Sub

    Private Sub Cmb_D_Customer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_D_Customer.SelectedIndexChanged
        ' Keeps txt_D_No equal to the combo's selected customer, because txt_D_No is the link
        ' number passed on save.
        txt_D_No.Text = Cmb_D_Customer.SelectedValue.ToString
    End Sub
End Class
