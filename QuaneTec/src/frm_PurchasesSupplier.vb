''' <summary>
''' Maintains supplier records. A tree lists the suppliers, filtered by the external-supplier
''' checkbox, and selecting one writes its number into txtSupNo, whose TextChanged handler loads
''' every other field. New or Update sets Opr and opens the fields, and Save then inserts or
''' modifies according to Opr. An insert is also copied to the accounting database when that
''' database answers, and the local record is removed again if the copy fails. A caller can read
''' isDoneAndSave, ReturnSupplierID and SuppUnderTax after the form closes, and can set
''' CloseWhenSave so that a successful insert closes the form.
''' </summary>
Public Class frm_PurchasesSupplier
    ''' <summary>
    ''' When a caller sets this, btnSave_Click closes the form only after an insert that also left
    ''' isDoneAndSave True.
    ''' </summary>
    Public CloseWhenSave As Boolean = False
    ''' <summary>
    ''' AddNewRecord sets this True only at the end of a fully successful insert. A name clash, a
    ''' save failure or a failed accounting transfer sets it False, and the update path never
    ''' touches it.
    ''' </summary>
    Public isDoneAndSave As Boolean = False
    ''' <summary>
    ''' Stays -1 until an insert succeeds, then holds Val(txtSupNo.Text), for example 42 for "42".
    ''' </summary>
    Public ReturnSupplierID As Integer = -1

    ''' <summary>
    ''' Given to the constructor. Load treats the value 3 as an external-supplier form and any other
    ''' value as a normal one.
    ''' </summary>
    Dim SupplierType As Integer

    Public Sub New(SupplierType As Integer)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        Me.SupplierType = SupplierType
    End Sub
    ''' <summary>
    ''' Turns Enter into Tab so the user moves field by field. WinForms raises the form's KeyDown
    ''' for keys typed in child controls only when KeyPreview is set.
    ''' </summary>
    Private Sub frmPurchasesSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub frmPurchasesSupplier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SharedFunction.ChangeToolStripLanguage(ToolStrip1)
        SharedFunction.ChangeLanguage(Me)
        ' The checkbox state must be settled before Load_TreeSupplier, because that state is the
        ' filter for the tree query.
        If SupplierType = 3 Then
            Me.CB_ُExternalSup.Visible = True
            Me.CB_ُExternalSup.Enabled = False
            Me.CB_ُExternalSup.Checked = True
        Else
            Me.CB_ُExternalSup.Visible = False
            Me.CB_ُExternalSup.Enabled = False
            Me.CB_ُExternalSup.Checked = False
        End If
        Load_TreeSupplier()
        ' Overrides the visibility chosen just above, while the Checked value set in either branch
        ' remains.
        Me.CB_ُExternalSup.Visible = ReplaceP1P2
        ' In this mode the form is pinned to the top edge of the screen and keeps its horizontal
        ' position.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        txtSupName.Focus()
    End Sub
    Private Sub Load_TreeSupplier()
        Me.TreeSupplier.Nodes.Clear()
        ' The root node gets Tag 0 and each child gets the text of column 0 of its row, so
        ' AfterSelect can tell the root apart from real suppliers.
        Dim rootNode As New TreeNode(SharedFunction.ChangeMessages("Suppliers"))
        rootNode.Tag = 0
        Dim SupplierDS As DataSet
        ' VB converts True to -1, so a checked box passes "-1" and an unchecked box passes "0".
        SupplierDS = Supplier.GetAll_SupplierInformations(CStr(CInt(CB_ُExternalSup.Checked)))
        Dim i As Integer
        For i = 0 To SupplierDS.Tables(0).Rows.Count - 1
            Dim supplierNode As New TreeNode(SupplierDS.Tables(0).Rows(i)(1).ToString)
            supplierNode.Tag = SupplierDS.Tables(0).Rows(i)(0).ToString
            rootNode.Nodes.Add(supplierNode)
        Next i
        Me.TreeSupplier.Nodes.Add(rootNode)
        rootNode.ForeColor = Color.Red
    End Sub

    Private Sub TreeSupplier_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeSupplier.AfterSelect
        Dim SupplierDS As DataSet
        ' Setting txtSupNo.Text below triggers txtSupNo_TextChanged, which fills in the rest of
        ' the fields.
        SupplierDS = Supplier.GetSupplierInformations_ByID(TreeSupplier.SelectedNode.Tag)
        ' `Or` does not short-circuit, so both tests run. A selected root, or an id with no row,
        ' clears the form and disables Update and Delete.
        If SupplierDS.Tables(0).Rows.Count = 0 Or TreeSupplier.SelectedNode.Level = 0 Then
            txtSupNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            txtSupNo.Text = SupplierDS.Tables(0).Rows(0)(0).ToString
        End If
    End Sub
    ''' <summary>
    ''' 1 means a new record and 2 means an update. It starts at 0, so Save does nothing until New
    ''' or Update has been pressed.
    ''' </summary>
    Dim Opr As Integer
    Public Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        txtSupNo.Clear()
        ClearComponetns()
        txtSupNo.Focus()
        ' Proposes the next serial: a last serial of "41" gives 42, and a non-numeric or empty
        ' result gives Val = 0, so 1. Writing Text fires TextChanged, which clears the fields when
        ' no supplier has that number.
        txtSupNo.Text = Val(Supplier.GetLastSrl_Supplier(CB_ُExternalSup.Checked)) + 1
        txtSupNo.SelectAll()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        ' The number is the key passed to ModifySupplier, so it is locked while updating.
        txtSupNo.Enabled = False
        txtSupName.Focus()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
        txtSupNo.Clear()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' Copied before saving so a caller can read the tax flag after the form closes.
        SuppUnderTax = CB_UnderTax.Checked
        If Me.Opr = 1 Then
            ' Validation returns True when a check fails, so True here means stop.
            If Validation() = True Then
                Exit Sub
            Else
                AddNewRecord()
                If CloseWhenSave = True And isDoneAndSave = True Then
                    Me.Close()
                End If
            End If
        ElseIf Opr = 2 Then
            ' Validation for this path runs inside UpdateRecord.
            UpdateRecord()
        End If
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        txtSupNo.Clear()
        ClearComponetns()
        Load_TreeSupplier()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub AddNewRecord()
        Dim i As Integer
        ' These fixed values, together with txtNotes, go into the Supplier constructor alongside
        ' the form fields.
        Dim Account_ID As Integer = 1
        Dim Daily_Sup As Integer = 0
        Dim Daily_Notes As String = txtNotes.Text
        Dim Daily_Type As Integer = 0
        Dim Op_Notes As String = ""
        ' The account code is the accounting setting followed by the supplier number left-padded
        ' to five zeros, so a setting of 21 with number 37 gives "2100037". tbDebtRoof is passed
        ' twice.
        Dim SupplierObj As New Supplier(txtSupNo.Text, txtSupName.Text, txtAddress.Text, txtPhone1.Text, txtPhone2.Text, txtFax.Text, txtSupEMail.Text, txtNotes.Text, txtContactName.Text, txtContactSSN.Text, txtContactMobile.Text, txtContactEmail.Text,
                                     Val(tbDebtRoof.Text), CB_UnderTax.Checked, tbTaxNumber.Text,
                                     CB_ُExternalSup.Checked, Val(txt_DebtCount.Text), POSBuissnes.SupplierNew.GetSuppAccSetting.ToString + txtSupNo.Text.PadLeft(5, "0"c),
                                     Account_ID, Daily_Sup, Val(tbDebtRoof.Text), Daily_Notes, Daily_Type, Op_Notes)
        ' A result of 0 goes on to accounting and visit days, -1 shows the name-in-use message,
        ' and 1 shows the failure message. Any other value skips all three and just resets the
        ' form.
        i = SupplierObj.SaveSupplier
        If i = 0 Then
            ' The accounting copy is written only when the accounting database answers.
            ' ReturnSupplierID and the success message are set only after the transfer succeeds.
            If Account.TestConn Then

                ' TransToAccount has already deleted the local record on failure. Exiting here
                ' keeps the form in edit mode with the entered data, ready for another Save.
                If TransToAccount() = False Then
                    isDoneAndSave = False
                    Dim Msg5 As New frm_Msg(SharedFunction.ChangeMessages("TransSupplFail"), False, 0)
                    Call Msg5.ShowDialog()
                    isDoneAndSave = False
                    Exit Sub
                End If

            End If
            ' Visit days are written only after the main record, and any accounting copy, are in
            ' place.
            Supplier.bInsertVistDaysOfSupplier(txtSupNo.Text, CB_Saturday.Checked, CB_Sunday.Checked, CB_Monday.Checked, CB_Thursday.Checked, CB_Tuesday.Checked, CB_Wednesday.Checked, CB_Friday.Checked, CB_AllDays.Checked)
            Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("SavedSuccessfully"), False, 0)
            Call Msg.ShowDialog()
            Me.isDoneAndSave = True
            Me.ReturnSupplierID = Val(txtSupNo.Text)
        ElseIf i = -1 Then
            Dim Msg1 As New frm_Msg(SharedFunction.ChangeMessages("WorningThisNameAlreadyUsed"), False, 0)
            Call Msg1.ShowDialog()
            Me.isDoneAndSave = False
            Exit Sub
        ElseIf i = 1 Then
            Dim Msg2 As New frm_Msg(SharedFunction.ChangeMessages("SaveFail"), False, 0)
            Call Msg2.ShowDialog()
            Me.isDoneAndSave = False
            Exit Sub
        End If
        ' Returns the form to browsing and reloads the tree so the new supplier appears.
        DisableControls()
        ClearComponetns()
        Load_TreeSupplier()
        txtSupNo.Clear()
    End Sub
    Private Sub UpdateRecord()
        If Validation() = True Then
            Exit Sub
        End If
        ' Button2 (No) is the default, so pressing Enter does not confirm the update.
        Dim choose As MsgBoxResult = MessageBox.Show(SharedFunction.ChangeMessages("Areyousureyouwanttoupdate"), SharedFunction.ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If choose = MsgBoxResult.Yes Then
            Supplier.ModifySupplier(Val(txtSupNo.Text), txtSupName.Text, txtAddress.Text, txtPhone1.Text, txtPhone2.Text, txtFax.Text, txtSupEMail.Text, txtNotes.Text, txtContactName.Text, txtContactSSN.Text, txtContactMobile.Text, txtContactEmail.Text,
                                       Val(tbDebtRoof.Text), CB_UnderTax.Checked, tbTaxNumber.Text, CB_ُExternalSup.Checked, Val(txt_DebtCount.Text))
            Supplier.bUpdateVistDaysOfSupplier(txtSupNo.Text, CB_Saturday.Checked, CB_Sunday.Checked, CB_Monday.Checked, CB_Thursday.Checked, CB_Tuesday.Checked, CB_Wednesday.Checked, CB_Friday.Checked, CB_AllDays.Checked)
            Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            Call Msg.ShowDialog()
            ' Unlike insert, a failed accounting update only shows a message, and the local
            ' changes stay saved.
            If Account.TestConn Then 'Transfer  to account
                If UpdateTransToAccount() = False Then
                    Dim Msg5 As New frm_Msg(SharedFunction.ChangeMessages("TransSupplFail"), False, 0)
                    Call Msg5.ShowDialog()
                End If

            End If

            ' Browsing state is restored whether or not the accounting update succeeded.
            ClearComponetns()
            DisableControls()
            Load_TreeSupplier()
            txtSupNo.Clear()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub DeleteRecord()
        ' Only supplier nodes (level 1) can be deleted. The id comes from txtSupNo, which
        ' AfterSelect keeps in step with the selected node.
        If Me.TreeSupplier.SelectedNode.Level = 1 Then
            Dim choose As MsgBoxResult = MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If choose = MsgBoxResult.Yes Then
                Supplier.RemoveSupplier(Val(txtSupNo.Text))
                Dim Msg As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
                Call Msg.ShowDialog()
                ClearComponetns()
                DisableControls()
                ' txtSupNo is cleared afterwards by btnDelete_Click.
                Load_TreeSupplier()
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches to editing: the toolbar offers only Save, and the entry fields open.
    ''' CB_ُExternalSup and txt_DebtCount are not opened here.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()

        txtSupName.Enabled = True
        txtSupEMail.Enabled = True
        txtPhone1.Enabled = True
        txtPhone2.Enabled = True
        txtFax.Enabled = True
        txtAddress.Enabled = True
        txtNotes.Enabled = True
        txtContactName.Enabled = True
        txtContactSSN.Enabled = True
        txtContactMobile.Enabled = True
        txtContactEmail.Enabled = True
        tbDebtRoof.Enabled = True
        ' The tax number opens here when CB_UnderTax is already checked, and otherwise through
        ' cbUnderTax_CheckedChanged when CB_UnderTax is checked.
        tbTaxNumber.Enabled = CB_UnderTax.Checked
        CB_UnderTax.Enabled = True
        CB_ُExternalSup.Enabled = False
        CB_Saturday.Enabled = True
        CB_Sunday.Enabled = True
        CB_Monday.Enabled = True
        CB_Thursday.Enabled = True
        CB_Tuesday.Enabled = True
        CB_Wednesday.Enabled = True
        CB_Friday.Enabled = True
        CB_AllDays.Enabled = True
        tbDebtRoof.Enabled = True
        tbTaxNumber.Enabled = CB_UnderTax.Checked
        CB_UnderTax.Enabled = True
        CB_Saturday.Enabled = True
        CB_Sunday.Enabled = True
        CB_Monday.Enabled = True
        CB_Tuesday.Enabled = True
        CB_Wednesday.Enabled = True
        CB_Thursday.Enabled = True
        CB_Friday.Enabled = True
        txtSupName.Focus()
    End Sub
    ''' <summary>
    ''' The idle toolbar offers only New and Exit. Update and Delete come back when AfterSelect
    ''' finds a real supplier.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    ''' <summary>
    ''' The browsing state: every entry field is read-only and the toolbar is idle. txt_DebtCount is
    ''' left as it is.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()
        txtSupNo.Enabled = False
        txtSupName.Enabled = False
        txtSupEMail.Enabled = False
        txtPhone1.Enabled = False
        txtPhone2.Enabled = False
        txtAddress.Enabled = False
        txtFax.Enabled = False
        txtNotes.Enabled = False
        txtContactName.Enabled = False
        txtContactSSN.Enabled = False
        txtContactMobile.Enabled = False
        txtContactEmail.Enabled = False
        tbDebtRoof.Enabled = False
        tbTaxNumber.Enabled = False
        CB_UnderTax.Enabled = False
        CB_ُExternalSup.Enabled = False
        CB_Saturday.Enabled = False
        CB_Sunday.Enabled = False
        CB_Monday.Enabled = False
        CB_Thursday.Enabled = False
        CB_Tuesday.Enabled = False
        CB_Wednesday.Enabled = False
        CB_Friday.Enabled = False
        CB_AllDays.Enabled = False
        tbDebtRoof.Enabled = False
        tbTaxNumber.Enabled = False
        CB_UnderTax.Enabled = False
        CB_Saturday.Enabled = False
        CB_Sunday.Enabled = False
        CB_Monday.Enabled = False
        CB_Tuesday.Enabled = False
        CB_Wednesday.Enabled = False
        CB_Thursday.Enabled = False
        CB_Friday.Enabled = False
    End Sub
    ''' <summary>
    ''' While editing, Exit is disabled, so the user leaves through Save or Refresh.
    ''' </summary>
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs on every change, including each keystroke and each programmatic assignment. An unknown
    ''' number, such as the one New proposes, clears the fields.
    ''' </summary>
    Private Sub txtSupNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupNo.TextChanged
        Dim SupplierDS As DataSet
        SupplierDS = Supplier.GetSupplierInformations_ByID(Val(txtSupNo.Text))
        If SupplierDS.Tables(0).Rows.Count > 0 Then
            ' Columns 1 to 11 are read by position and must stay in this order in the query
            ' result. The remaining values are read by column name.
            txtSupName.Text = SupplierDS.Tables(0).Rows(0)(1).ToString
            txtAddress.Text = SupplierDS.Tables(0).Rows(0)(2).ToString
            txtPhone1.Text = SupplierDS.Tables(0).Rows(0)(3).ToString
            txtPhone2.Text = SupplierDS.Tables(0).Rows(0)(4).ToString
            txtFax.Text = SupplierDS.Tables(0).Rows(0)(5).ToString
            txtSupEMail.Text = SupplierDS.Tables(0).Rows(0)(6).ToString
            txtNotes.Text = SupplierDS.Tables(0).Rows(0)(7).ToString
            txtContactName.Text = SupplierDS.Tables(0).Rows(0)(8).ToString
            txtContactSSN.Text = SupplierDS.Tables(0).Rows(0)(9).ToString
            txtContactMobile.Text = SupplierDS.Tables(0).Rows(0)(10).ToString
            txtContactEmail.Text = SupplierDS.Tables(0).Rows(0)(11).ToString
            tbDebtRoof.Text = Val(SupplierDS.Tables(0).Rows(0)("DebtRoof").ToString)
            txt_DebtCount.Text = Val(SupplierDS.Tables(0).Rows(0)("DebtCount").ToString)
            tbTaxNumber.Text = SupplierDS.Tables(0).Rows(0)("Sup_TaxNumber").ToString
            ' A DBNull tax flag counts as unchecked. Changing Checked here fires
            ' cbUnderTax_CheckedChanged, which opens or clears tbTaxNumber.
            CB_UnderTax.Checked = IIf(IsDBNull(SupplierDS.Tables(0).Rows(0)("Sup_UnderTax")), False, SupplierDS.Tables(0).Rows(0)("Sup_UnderTax"))

            ' Only the checkbox is updated. The tree is not reloaded with this filter until the
            ' next Load_TreeSupplier.
            CB_ُExternalSup.Checked = IIf(IsDBNull(SupplierDS.Tables(0).Rows(0)("ShowUnbiddenValue")), False, SupplierDS.Tables(0).Rows(0)("ShowUnbiddenValue"))
            dtVistDays = Supplier.GetSupplierVistDays_ByID(Val(txtSupNo.Text))
            If dtVistDays.Rows.Count > 0 Then
                ' When AllDays is set, every day box is checked whatever the single-day columns
                ' say. Otherwise each day is read on its own, with DBNull counting as False.
                If dtVistDays.Rows(0)("AllDays") = True Then
                    CB_Saturday.Checked = True
                    CB_Sunday.Checked = True
                    CB_Monday.Checked = True
                    CB_Thursday.Checked = True
                    CB_Tuesday.Checked = True
                    CB_Wednesday.Checked = True
                    CB_Friday.Checked = True
                    CB_AllDays.Checked = True
                Else
                    CB_Saturday.Checked = IIf(IsDBNull(dtVistDays.Rows(0)("Saturday")), False, dtVistDays.Rows(0)("Saturday"))
                    CB_Sunday.Checked = IIf(IsDBNull(dtVistDays.Rows(0)("Sunday")), False, dtVistDays.Rows(0)("Sunday"))
                    CB_Monday.Checked = IIf(IsDBNull(dtVistDays.Rows(0)("Monday")), False, dtVistDays.Rows(0)("Monday"))
                    CB_Thursday.Checked = IIf(IsDBNull(dtVistDays.Rows(0)("Thursday")), False, dtVistDays.Rows(0)("Thursday"))
                    CB_Tuesday.Checked = IIf(IsDBNull(dtVistDays.Rows(0)("Tuesday")), False, dtVistDays.Rows(0)("Tuesday"))
                    CB_Wednesday.Checked = IIf(IsDBNull(dtVistDays.Rows(0)("Wednesday")), False, dtVistDays.Rows(0)("Wednesday"))
                    CB_Friday.Checked = IIf(IsDBNull(dtVistDays.Rows(0)("Friday")), False, dtVistDays.Rows(0)("Friday"))
                    CB_AllDays.Checked = False
                End If
            Else
                ' A supplier with no visit-day row shows every day unchecked.
                CB_Saturday.Checked = False
                CB_Sunday.Checked = False
                CB_Monday.Checked = False
                CB_Thursday.Checked = False
                CB_Tuesday.Checked = False
                CB_Wednesday.Checked = False
                CB_Friday.Checked = False
                CB_AllDays.Checked = False

            End If

        Else
            ClearComponetns()
        End If
    End Sub
    ''' <summary>
    ''' Returns True on the first failed check, in this order: empty number, non-numeric number,
    ''' empty name, empty contact name. The non-numeric case shows its own message and selects the
    ''' text.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtSupNo) = True Then
            Return True
        ElseIf Not IsNumeric(txtSupNo.Text) Then
            Dim Msg1 As New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            Call Msg1.ShowDialog()
            txtSupNo.Focus()
            txtSupNo.SelectAll()
            Return True
        ElseIf CheckEmptyText(txtSupName) = True Then
            Return True
        ElseIf CheckEmptyText(txtContactName) = True Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' This leaves txtSupNo and CB_ُExternalSup untouched. Callers clear txtSupNo
    ''' themselves, and the external flag must keep its value because it filters the tree.
    ''' </summary>
    Private Sub ClearComponetns()
        txtSupName.Clear()
        txtAddress.Clear()
        txtPhone1.Clear()
        txtPhone2.Clear()
        txtFax.Clear()
        txtSupEMail.Clear()
        txtNotes.Clear()
        tbDebtRoof.Clear()
        txt_DebtCount.Clear()
        tbTaxNumber.Clear()
        CB_UnderTax.Checked = False

        txtContactName.Clear()
        txtContactSSN.Clear()
        txtContactMobile.Clear()
        txtContactEmail.Clear()
        CB_Saturday.Checked = False
        CB_Sunday.Checked = False
        CB_Monday.Checked = False
        CB_Thursday.Checked = False
        CB_Tuesday.Checked = False
        CB_Wednesday.Checked = False
        CB_Friday.Checked = False
        CB_AllDays.Checked = False
    End Sub
    Private Sub txtContactMobile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContactMobile.KeyDown

    End Sub
    ''' <summary>
    ''' Holds the visit-day rows last loaded by txtSupNo_TextChanged.
    ''' </summary>
    Dim dtVistDays As New DataTable
    Private Sub tbTaxNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbTaxNumber.KeyPress
        numeric_(Me.tbTaxNumber, e, ValidType.Number)
    End Sub
    ''' <summary>
    ''' Also fires when the box is changed from code, so clearing or loading a supplier empties
    ''' tbTaxNumber whenever the box turns off.
    ''' </summary>
    Private Sub cbUnderTax_CheckedChanged(sender As Object, e As EventArgs) Handles CB_UnderTax.CheckedChanged
        If Me.CB_UnderTax.Checked = True Then
            Me.tbTaxNumber.Enabled = True
            tbTaxNumber.Focus()
        Else
            Me.tbTaxNumber.Enabled = False
            Me.tbTaxNumber.Text = ""

        End If
    End Sub
    ''' <summary>
    ''' Set from CB_UnderTax by btnSave_Click and otherwise left False.
    ''' </summary>
    Public Property SuppUnderTax As Boolean = False
    Private Function TransToAccount() As Boolean
        Dim TransSuccess As Boolean = False
        Dim DebtCount As Integer
        Dim DebtRoof As Integer

        Dim ForignType As Integer
        ' The type is 2 only when both the debt ceiling and the debt count are zero or empty. For
        ' example, ceiling "" and count "0" give 2, while a ceiling of "500" gives 1.
        If Val(tbDebtRoof.Text) = 0 And Val(txt_DebtCount.Text) = 0 Then
            ForignType = 2
        Else
            ForignType = 1
        End If
        ' Val returns a Double, and storing it in an Integer rounds to the nearest even integer on
        ' ties, so 2.5 becomes 2.
        DebtCount = Val(txt_DebtCount.Text)
        DebtRoof = Val(tbDebtRoof.Text)
        ' The accounting id comes from GetSuppIdAcc using the supplier number and the same
        ' accounting setting used for the account code.
        TransSuccess = POSBuissnes.SupplierNew.InsertSupplier(POSBuissnes.SupplierNew.GetSuppIdAcc(txtSupNo.Text, POSBuissnes.SupplierNew.GetSuppAccSetting.ToString), txtSupName.Text, txtAddress.Text, txtPhone1.Text, txtFax.Text, txtSupEMail.Text, txtNotes.Text, POSBuissnes.SupplierNew.GetSuppAccSetting.ToString,
                                                          ForignType, DebtCount, DebtRoof)

        If TransSuccess Then
            Return True
        Else
            ' Deleting the freshly inserted local record keeps the two databases in step. Visit
            ' days have not been written yet at this point.
            Supplier.RemoveSupplier(Val(txtSupNo.Text))
            Return False
        End If
    End Function

    Private Function UpdateTransToAccount() As Boolean
        Dim TransSuccess As Boolean = False
        Dim DebtCount As Integer
        DebtCount = Val(txt_DebtCount.Text)
        ' Only the debt count is sent here. The debt ceiling and the type chosen at insert time
        ' are not sent again.
        TransSuccess = POSBuissnes.SupplierNew.UpdateSupplierAcc(POSBuissnes.SupplierNew.GetSuppIdAcc(txtSupNo.Text, POSBuissnes.SupplierNew.GetSuppAccSetting.ToString), txtSupName.Text, txtAddress.Text, txtPhone1.Text, txtFax.Text, txtSupEMail.Text, txtNotes.Text, DebtCount)
        If TransSuccess Then

            Return True
        Else

            Return False
        End If
    End Function

    Private Sub txtSupNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupNo.KeyPress
        numeric_(Me.txtSupNo, e, ValidType.Number)
    End Sub
    Private Sub tbTaxNumber_TextChanged(sender As Object, e As EventArgs) Handles tbTaxNumber.TextChanged

    End Sub

    Private Sub tbDebtRoof_TextChanged(sender As Object, e As EventArgs) Handles tbDebtRoof.TextChanged

    End Sub
    Private Sub tbDebtRoof_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbDebtRoof.KeyPress
        numeric_(Me.tbDebtRoof, e, ValidType.Number)
    End Sub
    Private Sub txt_DebtCount_TextChanged(sender As Object, e As EventArgs) Handles txt_DebtCount.TextChanged

    End Sub
    Private Sub txt_DebtCount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_DebtCount.KeyPress
        numeric_(Me.txt_DebtCount, e, ValidType.Number)
    End Sub

    Private Sub txtPhone1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPhone1.KeyPress
        Call numeric_(Me.txtPhone1, e, ValidType.Number)
    End Sub

    Private Sub txtContactSSN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtContactSSN.KeyPress
        Call numeric_(Me.txtContactSSN, e, ValidType.Number)
    End Sub

    Private Sub txtContactMobile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtContactMobile.KeyPress
        Call numeric_(Me.txtContactMobile, e, ValidType.Number)
    End Sub

    ''' <summary>
    ''' Keeps the on-screen keyboard process so that repeated clicks do not start extra copies.
    ''' </summary>
    Dim oskProcess As System.Diagnostics.Process
    Private Sub brtn_Keyboard1_Click(sender As Object, e As EventArgs) Handles btn_Keyboard1.Click
        ' A new keyboard starts only if none has been started or the previous one has exited. An
        ' exited process's handle is closed first.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If

            ' "osk" launches the Windows on-screen keyboard.
            oskProcess = System.Diagnostics.Process.Start("osk")
        End If
    End Sub
    Private Sub frm_PurchasesSupplier_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub


End Class
