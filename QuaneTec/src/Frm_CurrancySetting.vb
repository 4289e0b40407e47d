''' <summary>
''' Maintains currency records on a Windows Forms screen. A tree lists the currencies returned by
''' CurrencySetting, selecting one fills the text boxes, and the toolstrip adds, edits, deletes or
''' refreshes through the same CurrencySetting calls. The field oper carries the mode from the New
''' and Update buttons to Save, which adds when it is 1 and edits otherwise. Each confirmed save,
''' edit or delete clears the boxes, disables them and rebuilds the tree so it matches the data.
''' Load starts the on-screen keyboard through the toggle handler, and FormClosed toggles it once
''' more if that process is still running.
''' </summary>
Public Class Frm_CurrancySetting
    ''' <summary>
    ''' Starts at 1, so Save adds until Update sets 2; it stays 2 after an edit until New resets it,
    ''' and Save is enabled in this code only by New or Update, which both set it first.
    ''' </summary>
    Dim oper As Integer = 1
    Public Sub New()
        MyBase.New()
        ' Runs before InitializeComponent, so the designer controls do not exist yet when it is
        ' called.
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub FrmCurrancySetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)
        Call Load_TreeCurrency()
        ' In this mode the form is pinned to the top edge of its container while keeping its
        ' current X position.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        ' oskProcess is still Nothing here, so the toggle starts a new keyboard process rather
        ' than killing one.
        brtn_Keyboard1_Click(sender, e)
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        oper = 1
        EnableControls()
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        ' Proposes the next ID as last serial plus one; for example a last serial of 7 gives 8,
        ' and text that Val cannot read as a number counts as 0, giving 1.
        Me.txtCurrencyID.Text = Val(CurrencySetting.GetLastSrl_Currency()) + 1
        Me.txtEnglishCurrencyName.Focus()
    End Sub

    ''' <summary>
    ''' Besides emptying every input box, this also turns off Update and Delete, so neither can act
    ''' on a cleared form; Save is left as it was.
    ''' </summary>
    Private Sub ClearComponetns()
        txtArabic1199CurrencyName.Clear()
        txtArabic1199CurrencyPartName.Clear()
        txtArabic1CurrencyName.Clear()
        txtArabic1CurrencyPartName.Clear()
        txtArabic310CurrencyName.Clear()
        txtArabic310CurrencyPartName.Clear()
        txtCurrencyCode.Clear()
        txtCurrencyID.Clear()
        txtEnglishCurrencyName.Clear()
        txtEnglishPluralCurrencyName.Clear()
        txtEnglishCurrencyPartName.Clear()
        txtEnglishPluralCurrencyPartName.Clear()
        txtPartPrecision.Clear()
        txtArabic2CurrencyName.Clear()
        txtArabic2CurrencyPartName.Clear()
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        Dim MSG As frm_Msg
        Dim eMessage, eCaption As String
        ' oper was set by New (1) or Update (2); anything other than 1 takes the edit path.
        If oper = 1 Then ' add new row
            ' Validation returns True on failure, so True here means stop without saving.
            If Validation() Then Exit Sub

            Dim newIndex As New CurrencySetting()
            ' Every field is passed as raw text, so the precision goes through as a string even
            ' though Validation checked it numerically.
            CurrencySetting.addCurrency(txtCurrencyID.Text, txtCurrencyCode.Text, False, txtEnglishCurrencyName.Text, txtEnglishPluralCurrencyName.Text, txtEnglishCurrencyPartName.Text, txtEnglishPluralCurrencyPartName.Text, txtArabic1CurrencyName.Text, txtArabic2CurrencyName.Text, txtArabic310CurrencyName.Text, txtArabic1199CurrencyName.Text, txtArabic1CurrencyPartName.Text, txtArabic310CurrencyPartName.Text, txtArabic2CurrencyPartName.Text, txtArabic1199CurrencyPartName.Text, txtPartPrecision.Text, False)
            MSG = New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            MSG.ShowDialog()
            ' After an add the inputs are locked and emptied, and the tree is reloaded so the new
            ' currency appears as a node.
            DisableControls()
            ClearComponetns()
            Call Load_TreeCurrency()
        Else ' update old row
            If Validation() Then Exit Sub
            Dim MSGBx1 As MsgBoxResult
            ' The second button, No, is the default, so pressing Enter on this prompt cancels the
            ' edit.
            MSGBx1 = MessageBox.Show(ChangeMessages("Areyousureyouwanttoupdateinformation"), ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            ' Answering No leaves the form in edit mode with the typed values still in place.
            If MSGBx1 = MsgBoxResult.Yes Then
                CurrencySetting.EditCurrency(txtCurrencyID.Text, txtCurrencyCode.Text, False, txtEnglishCurrencyName.Text, txtEnglishPluralCurrencyName.Text, txtEnglishCurrencyPartName.Text, txtEnglishPluralCurrencyPartName.Text, txtArabic1CurrencyName.Text, txtArabic2CurrencyName.Text, txtArabic310CurrencyName.Text, txtArabic1199CurrencyName.Text, txtArabic1CurrencyPartName.Text, txtArabic310CurrencyPartName.Text, txtArabic2CurrencyPartName.Text, txtArabic1199CurrencyPartName.Text, txtPartPrecision.Text, False)
                MSG = New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
                MSG.ShowDialog()
                ClearComponetns()
                DisableControls()
                Call Load_TreeCurrency()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True at the first failing check and False when all pass, since the function falls
    ''' through without a Return. Only four of the Arabic name boxes are tested for emptiness, plus
    ''' the precision, which must read as a number above zero.
    ''' </summary>
    Private Function Validation() As Boolean
        Dim MSG As frm_Msg
        Dim eMessage, eCaption As String


        If CheckEmptyText(txtArabic1199CurrencyName) Then

            Return True
        ElseIf CheckEmptyText(txtArabic2CurrencyPartName) Then

            Return True
        ElseIf CheckEmptyText(txtArabic310CurrencyName) Then

            Return True
        ElseIf CheckEmptyText(txtArabic1CurrencyPartName) Then

            Return True
        ElseIf Val(txtPartPrecision.Text) <= 0 Then
            txtPartPrecision.Focus()
            MSG = New frm_Msg(ChangeMessages("ValueOfConversionMustBeGreaterThan0"), False, 0)
            MSG.ShowDialog()
            Return True
        End If
    End Function
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        UpdateCurrency()
    End Sub
    ''' <summary>
    ''' Only switches to edit mode; the boxes keep whatever the last tree selection loaded, and Save
    ''' later sends them to EditCurrency.
    ''' </summary>
    Private Sub UpdateCurrency()
        oper = 2
        EnableControls()
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        Me.txtEnglishCurrencyName.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        DeleteCurrency()
    End Sub

    ''' <summary>
    ''' The delete key is Val of the ID box; the button is enabled only after a currency node was
    ''' selected, so the box holds that node's ID.
    ''' </summary>
    Private Sub DeleteCurrency()
        Dim MSGBx3 As MsgBoxResult
        Dim MSG As frm_Msg
        Dim eMessage, eCaption As String
        MSGBx3 = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If MSGBx3 = MsgBoxResult.Yes Then
            CurrencySetting.deleteCurrency(Val(txtCurrencyID.Text))
            MSG = New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
            MSG.ShowDialog()
            ClearComponetns()
            DisableControls()
            Call Load_TreeCurrency()
        End If
    End Sub
    ''' <summary>
    ''' The ID box is enabled too, so whatever ID the user leaves there is what add or edit
    ''' receives.
    ''' </summary>
    Private Sub EnableControls()


        Me.txtArabic1199CurrencyName.Enabled = True
        Me.txtArabic1199CurrencyPartName.Enabled = True
        Me.txtArabic1CurrencyName.Enabled = True
        Me.txtArabic1CurrencyPartName.Enabled = True
        Me.txtArabic310CurrencyName.Enabled = True
        Me.txtArabic310CurrencyPartName.Enabled = True
        Me.txtCurrencyCode.Enabled = True
        Me.txtCurrencyID.Enabled = True
        Me.txtEnglishCurrencyName.Enabled = True
        Me.txtEnglishPluralCurrencyName.Enabled = True
        Me.txtEnglishCurrencyPartName.Enabled = True
        Me.txtEnglishPluralCurrencyPartName.Enabled = True
        Me.txtPartPrecision.Enabled = True
        Me.txtArabic2CurrencyName.Enabled = True
        Me.txtArabic2CurrencyPartName.Enabled = True
    End Sub

    Private Sub DisableControls()
        Me.txtArabic1199CurrencyName.Enabled = False
        Me.txtArabic1199CurrencyPartName.Enabled = False
        Me.txtArabic1CurrencyName.Enabled = False
        Me.txtArabic1CurrencyPartName.Enabled = False
        Me.txtArabic310CurrencyName.Enabled = False
        Me.txtArabic310CurrencyPartName.Enabled = False
        Me.txtCurrencyCode.Enabled = False
        Me.txtCurrencyID.Enabled = False
        Me.txtEnglishCurrencyName.Enabled = False
        Me.txtEnglishPluralCurrencyName.Enabled = False
        Me.txtEnglishCurrencyPartName.Enabled = False
        Me.txtEnglishPluralCurrencyPartName.Enabled = False
        Me.txtPartPrecision.Enabled = False
        Me.txtArabic2CurrencyName.Enabled = False
        Me.txtArabic2CurrencyPartName.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the form to its idle read-only state with Save, Update and Delete all off.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        Call Load_TreeCurrency()

        ClearComponetns()
    End Sub

    ''' <summary>
    ''' Builds a single root node whose caption follows the interface language, with one child per
    ''' currency row, and paints the root red.
    ''' </summary>
    Private Sub Load_TreeCurrency()
        TreeCurrency.Nodes.Clear()
        Dim dSet As DataSet
        Dim Rows As Integer
        Dim oNode_Branded As TreeNode

        If InterfaceLanguage = modGame.InterfaceArabic Then
            oNode_Branded = New TreeNode("أنــواع الـعـمـــلات")
        Else
            oNode_Branded = New TreeNode("Types Of Currency")
        End If
        ' The root gets Tag 0; AfterSelect also treats level 0 as the root, so selecting it never
        ' loads a record.
        oNode_Branded.Tag = 0

        dSet = CurrencySetting.GetCurrencyInformation()
        For Rows = 0 To dSet.Tables(0).Rows.Count - 1
            ' Columns are read by position: column 1 gives the caption and column 0 the Tag,
            ' stored as text, that AfterSelect passes back to query that currency.
            Dim oNode As New TreeNode(dSet.Tables(0).Rows(Rows).Item(1).ToString)
            oNode.Tag = dSet.Tables(0).Rows(Rows).Item(0).ToString
            oNode_Branded.Nodes.Add(oNode)
        Next
        TreeCurrency.Nodes.Add(oNode_Branded)
        oNode_Branded.ForeColor = Color.Red
    End Sub

    Private Sub TreeCurrency_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCurrency.AfterSelect
        Dim dSet As DataSet
        ' The lookup runs before the level test because Or evaluates both sides, so the root's Tag
        ' 0 is queried too.
        dSet = CurrencySetting.GetCurrencyInformation(TreeCurrency.SelectedNode.Tag)
        ' No matching row, or the root node, clears and locks the form instead of filling it.
        If dSet.Tables(0).Rows.Count = 0 Or TreeCurrency.SelectedNode.Level = 0 Then
            ClearComponetns()
            DisableControls()
        Else
            ' A loaded record can be edited or deleted, but Save stays off until Update switches
            ' to edit mode.
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            btn_StripSave.Enabled = False

            ' Unlike the tree, fields here are read by column name, so each name must match the
            ' data set returned for a single currency.
            Me.txtCurrencyID.Text = dSet.Tables(0).Rows(0).Item("CurrencyID").ToString
            Me.txtCurrencyCode.Text = dSet.Tables(0).Rows(0).Item("CurrencyCode").ToString
            Me.txtEnglishCurrencyName.Text = dSet.Tables(0).Rows(0).Item("EnglishCurrencyName").ToString
            Me.txtEnglishCurrencyPartName.Text = dSet.Tables(0).Rows(0).Item("EnglishCurrencyPartName").ToString
            Me.txtEnglishPluralCurrencyName.Text = dSet.Tables(0).Rows(0).Item("EnglishPluralCurrencyName").ToString
            Me.txtEnglishPluralCurrencyPartName.Text = dSet.Tables(0).Rows(0).Item("EnglishPluralCurrencyPartName").ToString
            Me.txtArabic1199CurrencyName.Text = dSet.Tables(0).Rows(0).Item("Arabic1199CurrencyName").ToString
            Me.txtArabic1199CurrencyPartName.Text = dSet.Tables(0).Rows(0).Item("Arabic1199CurrencyPartName").ToString
            Me.txtArabic1CurrencyName.Text = dSet.Tables(0).Rows(0).Item("Arabic1CurrencyName").ToString
            Me.txtArabic1CurrencyPartName.Text = dSet.Tables(0).Rows(0).Item("Arabic1CurrencyPartName").ToString
            Me.txtArabic2CurrencyName.Text = dSet.Tables(0).Rows(0).Item("Arabic2CurrencyName").ToString
            Me.txtArabic2CurrencyPartName.Text = dSet.Tables(0).Rows(0).Item("Arabic2CurrencyPartName").ToString
            Me.txtArabic310CurrencyName.Text = dSet.Tables(0).Rows(0).Item("Arabic310CurrencyName").ToString
            Me.txtArabic310CurrencyPartName.Text = dSet.Tables(0).Rows(0).Item("Arabic310CurrencyPartName").ToString
            Me.txtPartPrecision.Text = dSet.Tables(0).Rows(0).Item("PartPrecision").ToString
            Me.txtEnglishCurrencyName.Focus()
        End If
    End Sub

    Private Sub txtPartPrecision_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPartPrecision.KeyPress
        ' Key filtering for the precision box is delegated to numeric_ with the Number rule.
        numeric_(txtPartPrecision, e, ValidType.Number)
    End Sub

    Private Sub FrmCurrancySetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
        ' Second toggle of the keyboard started in Load. If that process has already exited, no
        ' toggle is made, so no new one is started.
        If oskProcess IsNot Nothing AndAlso Not oskProcess.HasExited Then
            brtn_Keyboard1_Click(sender, e)
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub lnk_ExchangeCurrency_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ll_ExchangeCurrency.LinkClicked
        ' The exchange form is shown modally and disposed when Using ends after it closes.
        Using currency As New frm_Currency
            currency.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' One handler serves the form and the input boxes: Enter is turned into Tab so focus moves to
    ''' the next control.
    ''' </summary>
    Private Sub Frm_CurrancySetting_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, txtEnglishCurrencyName.KeyDown, _
                       txtEnglishCurrencyPartName.KeyDown, txtEnglishPluralCurrencyPartName.KeyDown, _
                         txtArabic1CurrencyPartName.KeyDown, txtPartPrecision.KeyDown, _
                        txtArabic1199CurrencyPartName.KeyDown, txtCurrencyCode.KeyDown, _
                        txtCurrencyID.KeyDown, txtArabic310CurrencyName.KeyDown, _
                        txtArabic2CurrencyPartName.KeyDown, txtArabic2CurrencyName.KeyDown, _
                        txtArabic1CurrencyName.KeyDown, _
                        txtArabic1199CurrencyName.KeyDown, txtEnglishPluralCurrencyName.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Keeps the keyboard process between calls so the toggle can tell whether it is running.
    ''' </summary>
    Dim oskProcess As Process
    ''' <summary>
    ''' Toggles the on-screen keyboard: starts "osk" when there is no process or the previous one
    ''' has exited, and otherwise kills the running one. It is not wired to a control here; Load and
    ''' FormClosed call it directly.
    ''' </summary>
    Private Sub brtn_Keyboard1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (oskProcess Is Nothing = True OrElse oskProcess.HasExited = True) Then
            If (oskProcess IsNot Nothing AndAlso oskProcess.HasExited = True) Then
                ' Releases the handle of the exited process before the field is replaced by the
                ' new one.
                oskProcess.Close()
            End If
            oskProcess = Process.Start("osk")
        Else
            oskProcess.Kill()
        End If
    End Sub

    Private Sub Frm_CurrancySetting_Closed(sender As Object, e As EventArgs) Handles Me.Closed

    End Sub

    Private Sub ToolStripSeparator8_Click(sender As Object, e As EventArgs) Handles ToolStripSeparator8.Click

    End Sub

    ''' <summary>
    ''' Opens the cash-count form modally for the current currency, and only when the ID box is not
    ''' empty.
    ''' </summary>
    Private Sub lbl_CurrencyCategory_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbl_CurrencyCategory.LinkClicked
        If txtCurrencyID.Text <> "" Then
            Dim frmcountCurrency As New Frm_CashCount(True, Val(txtCurrencyID.Text))
            frmcountCurrency.ShowDialog()
        End If
    End Sub
End Class
