' Adds, updates and deletes customer records from the values typed into this form, moves the form
' between a browse state and an edit state, and reaches a web API and other branch servers. The
' add, update and linked-server saves read every field straight from the controls. Each one
' reports its outcome through class-level fields such as Result, FlagUpdate, isDoneAndSave and
' _LocalOrder. A linked-server save puts the branch address, database name and password into
' POSDataAccess.SharedModule just before the call and empties them after it. The web API lookup
' and post swallow every exception.
Imports POSBuissnes

Partial Public Class frm_Customer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These boxes are Public WithEvents, so other code can reach them, and their text feeds every
    ''' Customer constructor and ModifyCustomer call below.
    ''' </summary>
    Public WithEvents txtCustName As TextBox
    Public WithEvents txtCustPhone As TextBox
    Public WithEvents tbPointCardAsVisaNumber As TextBox
    Public WithEvents txt_CustPhone2 As TextBox

    Private Sub SaveCustomerLinkedServer()
        Dim typeId As Integer = 0
        ' Nothing happens when the chosen call-center branch is the local one, because the local
        ' save already covers it.
        If cmbBranchCallCenter.SelectedValue <> LocalBranchNo Then
            ' This fills _IPAdress and _DbName. If the branch row lacks either value, whatever
            ' those fields held before is used.
            GetIp_LinkedServer()

            ' The branch argument here is cmbBranchCallCenter, where AddNewRecord passes
            ' cmbBranches. When _CustEBt is True the pay type becomes 11 instead of the combo
            ' value, and a CVV2 of Nothing is sent as 0.
            Dim oCustomer As New Customer(txtCustNo.Text, GetCustomerGroup(), txtCustSSN.Text, txtCustName.Text, txtCustAddress.Text, txtCustPhone.Text, txtCustFax.Text, txtCustEMail.Text, txtNotes.Text, txtContactName.Text, txtContactSSN.Text, txtContactMob.Text, txtContactEmail.Text, Val(txtMax.Text), cmbCustStatus.SelectedValue, Val(txtDiscount.Text), IIf(_CustEBt = True, 11, cmbPayType.SelectedValue), CB_NeedStamp.Checked, cmbTaxType.SelectedValue, cmbTypePrice.SelectedValue, txt_D_No.Text, Dp_register.Text, tbPointCardAsVisaNumber.Text, DTP_StartContract.Text, DTP_EndContract.Text, txt_CustPhone2.Text, Cmd_City.SelectedValue, Cmd_Region.SelectedValue, cmbBranchCallCenter.SelectedValue, Txt_Expiry.Text, IIf(CVV2 = Nothing, 0, CVV2), cmbCountry.SelectedValue, Cmd_ZIPCODE.SelectedValue, 0, cmbBranchCallCenter.SelectedValue, _IPAdress, _DbName, CompID, "")
            ' The branch connection reaches the save only through these shared module values, so
            ' they must be set before AddNewCustomer_LinkedServer runs.
            POSDataAccess.SharedModule.BranchIPAddress = _IPAdress
            POSDataAccess.SharedModule.BranchDBName = _DbName
            POSDataAccess.SharedModule.BranchPass = _Pass
            ResultSave = oCustomer.AddNewCustomer_LinkedServer

            ' Any non-zero result shows both messages and sets _LocalOrder to True. A result of 0
            ' sets it to False. In both cases isDoneAndSave becomes True.
            If ResultSave <> 0 Then
                Dim frm As New frm_Msg(ChangeMessages("AddCustomerLinkedNotComplete"), False, 0)
                frm.ShowDialog()
                MessageBox.Show(ChangeMessages("ConnectLinkedServer") & " " & cmbBranchCallCenter.Text & " " & ChangeMessages("ChangeCallToCenter"))
                _LocalOrder = True
            Else
                _LocalOrder = False
            End If
            isDoneAndSave = True
            ' Once the save returns, the shared branch values are emptied on both outcomes.
            POSDataAccess.SharedModule.BranchIPAddress = ""
            POSDataAccess.SharedModule.BranchDBName = ""
            POSDataAccess.SharedModule.BranchPass = ""

        End If
    End Sub
    ''' <summary>
    ''' An activation type of -1 does nothing. Any other value is passed to a new activation form,
    ''' which this method does not show.
    ''' </summary>
    Private Sub ActvateMass(ByVal ActvationType)
        'load the activate form
        If (ActvationType <> -1) Then
            Dim tempStr As String = ""
            Dim oFrm As New frm_ActivateTheProgram
            oFrm.ActvateMass(ActvationType)
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to the browse state: inputs are disabled, all text boxes are cleared, then
    ''' the branch list and the customer tree are reloaded.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        txtCustNo.Clear()
        ClearComponetns()
        FillBranchesCallCenter()
        Load_TreeCustomer()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only call-center sessions act here. A True BranchStatus tries the branch save, which can
    ''' still set _LocalOrder back to True on failure. Otherwise the order is marked local and no
    ''' branch save is attempted.
    ''' </summary>
    Private Sub SaveInBranch()
        If _CAllCenter Then
            If BranchStatus Then
                _LocalOrder = False
                SaveCustomerLinkedServer()
            Else
                _LocalOrder = True
            End If
        End If
    End Sub
    Private Sub AddNewRecord()
        ' Result 0 means saved, -1 means the name is already used, and 1 means the save failed.
        Dim oCustomer As New Customer(txtCustNo.Text, GetCustomerGroup(), txtCustSSN.Text, txtCustName.Text, txtCustAddress.Text, txtCustPhone.Text, txtCustFax.Text, txtCustEMail.Text, txtNotes.Text, txtContactName.Text, txtContactSSN.Text, txtContactMob.Text, txtContactEmail.Text, Val(txtMax.Text), cmbCustStatus.SelectedValue, Val(txtDiscount.Text), IIf(_CustEBt = True, 11, cmbPayType.SelectedValue), CB_NeedStamp.Checked, cmbTaxType.SelectedValue, cmbTypePrice.SelectedValue, txt_D_No.Text, Dp_register.Text, tbPointCardAsVisaNumber.Text, DTP_StartContract.Text, DTP_EndContract.Text, txt_CustPhone2.Text, Cmd_City.SelectedValue, Cmd_Region.SelectedValue, cmbBranches.SelectedValue, Txt_Expiry.Text, IIf(CVV2 = Nothing, 0, CVV2), cmbCountry.SelectedValue, Cmd_ZIPCODE.SelectedValue, 0, cmbBranchCallCenter.SelectedValue, _IPAdress, _DbName, CompID, "")
        Result = oCustomer.SaveCustomer
        ' A result outside 0, -1 and 1 shows no message and leaves isDoneAndSave unchanged, but
        ' the form is still cleared below.
        If (Result = 0) Then
            isDoneAndSave = True
            If (Result = 0) Then
                Dim frm As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
                frm.ShowDialog()
            End If
        ElseIf (Result = -1) Then
            Dim frm As New frm_Msg(ChangeMessages("ThisnameAlreadyUsed"), False, 0)
            frm.ShowDialog()
            txtCustName.Focus()
            isDoneAndSave = False
        ElseIf (Result = 1) Then
            Dim frm As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            frm.ShowDialog()
            isDoneAndSave = False
        End If
        ' On a duplicate name (-1) or a failed save (1) the form keeps its entries so they can be
        ' corrected or retried. Every other result clears the form.
        If Result <> -1 AndAlso Result <> 1 Then
            DisableControls()
            txtCustNo.Clear()
            ClearComponetns()
            txtCustPhone.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Validation returns True on failure, so the update runs only when both name and phone are
    ''' filled.
    ''' </summary>
    Private Sub UpdateRecord()
        If Not (Validation()) Then
            ' Unlike the add path, the pay type is always the combo value, and ExpirationCard and
            ' CVV2 come from fields rather than from Txt_Expiry.
            FlagUpdate = Customer.ModifyCustomer(txtCustNo.Text, GetCustomerGroup(), txtCustSSN.Text, txtCustName.Text, txtCustPhone.Text, txtCustFax.Text, txtCustAddress.Text, txtCustEMail.Text, txtNotes.Text, txtContactName.Text, txtContactSSN.Text, txtContactMob.Text, txtContactEmail.Text, Val(txtMax.Text), cmbCustStatus.SelectedValue, Val(txtDiscount.Text), cmbPayType.SelectedValue, CB_NeedStamp.Checked, cmbTaxType.SelectedValue, cmbTypePrice.SelectedValue, txt_D_No.Text, Dp_register.Text, tbPointCardAsVisaNumber.Text, DTP_StartContract.Text, DTP_EndContract.Text, txt_CustPhone2.Text, Cmd_City.SelectedValue, Cmd_Region.SelectedValue, cmbBranches.SelectedValue, ExpirationCard, CVV2, cmbCountry.SelectedValue, Cmd_ZIPCODE.SelectedValue, cmbBranchCallCenter.SelectedValue, CompID, "")
            ' A non-zero FlagUpdate shows no message. It only marks the update as not done and
            ' leaves the entries in place.
            If FlagUpdate = 0 Then
                isDoneAndSave = True
                ' The branch copy is attempted before the success message, so any linked-server
                ' message appears first.
                SaveInBranch()
                Dim frm As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
                frm.ShowDialog()
                ' With CloseWhenSave the form closes after an update. Otherwise it clears and
                ' returns to the browse state.
                If CloseWhenSave Then
                    Me.Close()
                Else
                    ClearComponetns()
                    DisableControls()
                End If
            Else
                isDoneAndSave = False

            End If

        End If

    End Sub
    Private Sub DeleteRecord()
        ' Only a node at level 1 of the customer tree counts as a customer that can be deleted.
        If TreeCustomer.SelectedNode.Level = 1 Then
            ' Customer number 1 is never deleted and gets its own message instead.
            If Val(txtCustNo.Text) <> 1 Then
                Dim myResult As MsgBoxResult
                ' The answer is asked for first but checked only after the blocking checks. Those
                ' checks run whether the user chose Yes or No.
                myResult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

                ' Held lists, slave entries and sale invoices are checked in that order. The first
                ' table with rows stops the delete and shows the number from its first row.
                Dim oTable As DataTable = Customer.CheckHoldTableRemoveCustomer(Val(txtCustNo.Text), CompID, cmbBranches.SelectedValue)
                If oTable.Rows.Count > 0 Then
                    Dim frm As New frm_Msg(ChangeMessages("YoucannotdeletethiscustomerbecausehehasreservedtheListofItemsNo") & " " & oTable.Rows(0).Item("Hold_Number"), True, 0)
                    frm.ShowDialog()
                    Exit Sub
                End If
                Dim oTable2 As DataTable = Customer.CheckSlaveDTableRemoveCustomer(Val(txtCustNo.Text), CompID, cmbBranches.SelectedValue)
                If oTable2.Rows.Count > 0 Then
                    Dim frm As New frm_Msg(ChangeMessages("YoucannotdeletethiscustomerbecausehehasreservedtheListofItemsNo") & " " & oTable2.Rows(0).Item("Hold_Number"), True, 0)
                    frm.ShowDialog()
                    Exit Sub
                End If
                Dim oInvTable As DataTable = Customer.CheckMasterInvRemoveCustomer(Val(txtCustNo.Text), CompID, cmbBranches.SelectedValue)
                If oInvTable.Rows.Count > 0 Then
                    Dim frm As New frm_Msg(ChangeMessages("YoucannotdeletethiscustomerbecausehehasInvoicesSaleNo") & " " & oInvTable.Rows(0).Item("Invoice_No"), True, 0)
                    frm.ShowDialog()
                    Exit Sub
                End If

                ' Only Yes deletes. A No after the checks pass simply falls through to clearing
                ' the customer number.
                If (myResult = MsgBoxResult.Yes) Then
                    Customer.RemoveCustomer(Val(txtCustNo.Text), CompID, cmbBranches.SelectedValue)
                    Dim frm As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                    frm.ShowDialog()
                    ' When CloseWhenSave is set the form closes here, and the clearing and tree
                    ' reload below still run afterwards.
                    CustomerIDReturn = 1
                    If CloseWhenSave Then
                        isDoneAndSave = True
                        Me.Close()
                    End If
                    ClearComponetns()
                    DisableControls()
                    Load_TreeCustomer()
                End If
            Else
                Dim frm As New frm_Msg(ChangeMessages("Maynotdeletetheclientcach"), False, 0)
                frm.ShowDialog()
            End If

            ' This runs after a delete, after a No answer, or after the customer-1 message. A
            ' blocked delete exits before reaching it.
            txtCustNo.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Sets the edit state. DisableButtons turns New and Exit off and Save on, then the input
    ''' controls are enabled. Update and Delete keep their previous state.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        DTP_StartContract.Enabled = True
        DTP_EndContract.Enabled = True
        txtContactEmail.Enabled = True
        txtContactMob.Enabled = True
        txtContactName.Enabled = True
        txtContactSSN.Enabled = True
        txtCustAddress.Enabled = True
        txtCustEMail.Enabled = True
        txt_CustPhone2.Enabled = True
        Cmd_City.Enabled = True
        Cmd_Region.Enabled = True
        txtCustFax.Enabled = True
        txtCustName.Enabled = True
        txtCustNo.Enabled = True
        txtCustPhone.Enabled = True
        txtCustSSN.Enabled = True
        txtDiscount.Enabled = True
        txtMax.Enabled = True
        txtNotes.Enabled = True
        cmbCustGrp.Enabled = True
        Cmd_City.Enabled = True
        Cmd_Region.Enabled = True
        cmbCustStatus.Enabled = True
        cmbPayType.Enabled = True
        CB_NeedStamp.Enabled = True
        cmbTaxType.Enabled = True
        cmbTypePrice.Enabled = True
        CB_CustClientIdentifier.Enabled = True
        Cmb_D_Customer.Enabled = True
        Btn_TreeSetting.Enabled = True
        Btn_PointCard.Enabled = True
        DTP_StartContract.Enabled = True
        DTP_EndContract.Enabled = True
        cmbCountry.Enabled = True
        Cmd_ZIPCODE.Enabled = True
        lbl_Region.Enabled = True
        lbl_ZipCode.Enabled = True

    End Sub
    ''' <summary>
    ''' Sets the buttons for the browse state: only New and Exit stay usable.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets the browse state, with the buttons set by EnableButtons. It also unticks
    ''' CB_CustClientIdentifier, so a later edit starts with it cleared.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()
        txtContactEmail.Enabled = False
        txtContactMob.Enabled = False
        txtContactName.Enabled = False
        txtContactSSN.Enabled = False
        txtCustAddress.Enabled = False
        txtCustEMail.Enabled = False
        txt_CustPhone2.Enabled = False
        Cmd_City.Enabled = False
        Cmd_Region.Enabled = False
        txtCustFax.Enabled = False
        txtCustName.Enabled = False
        txtCustNo.Enabled = False
        txtCustPhone.Enabled = False
        txtCustSSN.Enabled = False
        txtDiscount.Enabled = False
        txtMax.Enabled = False
        txtNotes.Enabled = False
        cmbCustGrp.Enabled = False
        Cmd_City.Enabled = False
        Cmd_Region.Enabled = False
        cmbCustStatus.Enabled = False
        cmbPayType.Enabled = False
        CB_NeedStamp.Enabled = False
        cmbTaxType.Enabled = False
        cmbTypePrice.Enabled = False
        CB_CustClientIdentifier.Enabled = False
        CB_CustClientIdentifier.Checked = False
        Cmb_D_Customer.Enabled = False
        Btn_TreeSetting.Enabled = False
        Btn_PointCard.Enabled = False
        DTP_StartContract.Enabled = False
        DTP_EndContract.Enabled = False
        cmbCountry.Enabled = False
        Txt_Expiry.Enabled = False
        Cmd_ZIPCODE.Enabled = False
        lbl_Region.Enabled = False
        lbl_ZipCode.Enabled = False


    End Sub
    ''' <summary>
    ''' Update and Delete are left as they were.
    ''' </summary>
    Private Sub DisableButtons()

        btn_StripNew.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True

    End Sub

    ''' <summary>
    ''' Random.Next excludes its upper bound, so the +1 makes High inclusive. For example, Low 1 and
    ''' High 6 call Next(1, 7) and return 1 to 6. One Random is created on first use and reused
    ''' after that.
    ''' </summary>
    Public Function GetRandomNumber(ByVal Low As Object, ByVal High As Object) As Integer
        If objRandom Is Nothing Then objRandom = New Random()
        Return objRandom.Next(CInt(Low), CInt(High) + 1)
    End Function

    ''' <summary>
    ''' Shows the point balance of the card in the card box.
    ''' </summary>
    Private Sub GetCustomerPoint()
        ' The balance is looked up by card number, customer number, company and branch. An empty
        ' customer number is sent as 0 through Val.
        lblPointValue.Text = PrintCrystalReport.GetCustomerPoint(tbPointCardAsVisaNumber.Text, Val(txtCustNo.Text), CompID, cmbBranches.SelectedValue)
    End Sub

    ''' <summary>
    ''' The delivery value of the selected region is shown in the fee label, as FillRegion shows it
    ''' (txt_D_No holds the linked client's number, which is saved as Client_Identifier_ID).
    ''' </summary>
    Private Sub GetDValue()
        ' With no region selected, or a non-numeric value, the label is left untouched.
        If Cmd_Region.SelectedValue Is Nothing OrElse Not IsNumeric(Cmd_Region.SelectedValue) Then Exit Sub
        Dim dt As DataTable = Customer.SelectDValue(Cmd_Region.SelectedValue, CompID, cmbBranches.SelectedValue)
        ' With no row the fee is 0. The value is shown with three decimals, so a stored 2.5
        ' appears as 2.500.
        lbl_ZDeliveryValue.Text = Val(If(dt.Rows.Count > 0, dt.Rows(0)(0).ToString, "0")).ToString("0.000")
    End Sub

    ''' <summary>
    ''' Fills the empty name, e-mail and address boxes from the web API's customer with this phone.
    ''' </summary>
    Private Sub GetCustomerAPi()
        ' With no phone there is nothing to match, so the API is not called.
        If txtCustPhone.Text = "" Then Exit Sub
        Try
            ' The whole list returned for "-1" is fetched and searched here by exact phone text.
            Dim dt As DataTable = New APIProject.ClsCustomer().GetCustomer(APIKey, "-1")
            For Each row As DataRow In dt.Rows
                If row("phone_no").ToString = txtCustPhone.Text Then
                    ' Only empty boxes are filled, so anything the user typed stays. The name
                    ' parts are joined and trimmed, so an empty last name leaves no trailing
                    ' space.
                    If txtCustName.Text = "" Then txtCustName.Text = (row("first_name").ToString & " " & row("last_name").ToString).Trim
                    If txtCustEMail.Text = "" Then txtCustEMail.Text = row("email").ToString
                    If txtCustAddress.Text = "" Then txtCustAddress.Text = row("address").ToString
                    ' The first matching phone wins, and later rows are ignored.
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds the new customer to the web API's customers.
    ''' </summary>
    Private Sub SaveApi()
        Try
            ' Sends the name, e-mail and phone, with the other two text arguments empty. A failure
            ' is silent and does not affect the local save.
            Call New APIProject.ClsCustomer().POSTCustomer("https://api.yelo.red/open/admin/customer/add", APIKey, txtCustName.Text, "", txtCustEMail.Text, txtCustPhone.Text, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the address and database of the call-center branch into _IPAdress and _DbName.
    ''' </summary>
    Private Sub GetIp_LinkedServer()
        Dim dt As DataTable = Branchs.Get_IPAdressDbNameBranch(cmbBranchCallCenter.SelectedValue, CompID)
        ' Both values must be present in the first row. Otherwise _IPAdress and _DbName keep their
        ' previous contents.
        If dt.Rows.Count <> 0 AndAlso dt.Rows(0).Item("IPAdress").ToString <> "" AndAlso dt.Rows(0).Item("DBName").ToString <> "" Then
            ' The stored values are passed through SharedFunction.Decrypt before use.
            _IPAdress = SharedFunction.Decrypt(dt.Rows(0).Item("IPAdress"))
            _DbName = SharedFunction.Decrypt(dt.Rows(0).Item("DBName"))
        End If
    End Sub

    ''' <summary>
    ''' True when the input fails: the name and the phone must be filled.
    ''' </summary>
    Private Function Validation() As Boolean
        ' The name is checked before the phone, and the first empty one ends the check.
        If CheckEmptyText(txtCustName) = True Then
            Return True
        ElseIf CheckEmptyText(txtCustPhone) = True Then
            Return True
        End If
        Return False
    End Function

    Private Sub ClearComponetns()
        ClearTextBoxes(Me)
        ' This runs after the clearing, so the box reads "0" rather than empty.
        txt_D_No.Text = 0
        CB_NeedStamp.Checked = False
    End Sub

    Private Sub ClearTextBoxes(ByVal parent As Control)
        ' Walks nested containers recursively, so text boxes inside panels or tabs are cleared
        ' too. Combo boxes, date pickers and check boxes are not touched.
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBox Then
                c.Text = ""
            Else
                ClearTextBoxes(c)
            End If
        Next
    End Sub
End Class
