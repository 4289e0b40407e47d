' Maintains currency records through a tree of existing currencies and a set of edit boxes.
' Load_TreeCurrency fills the tree under one root node; selecting a child queries that currency
' and copies its fields into the boxes. New and Update only prepare the boxes and set the oper
' field, and the Save button then inserts or modifies according to oper. After a successful
' insert, modify or delete, the boxes are cleared and disabled and the tree is rebuilt from the
' database.
Imports POSBuissnes
Public Class frm_Currency

    ''' <summary>
    ''' Mode read by SaveData: 1 inserts a new currency, 2 modifies the selected one. btnNew_Click
    ''' sets 1 and UpdateCurrency sets 2, and the value stays as it is after a save.
    ''' </summary>
    Dim oper As Integer = 1
    Public Sub New()
        Call ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Dim Opr As Integer
    Private Sub frmCurrency_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub frmCurrency_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        Call ChangeLanguage(Me)
        Call Load_TreeCurrency()

        ' When this flag is set, the form keeps its horizontal position but is moved to the top
        ' edge of its parent area.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the tree from scratch. The root carries Tag 0, and each child shows column 1 of a
    ''' row with column 0, as a string, as its Tag, which TreeCurrency_AfterSelect uses as the
    ''' lookup key.
    ''' </summary>
    Private Sub Load_TreeCurrency()
        TreeCurrency.Nodes.Clear()
        Dim ds As DataSet
        Dim RowCurrency As Integer
        Dim ParentCurrency As New TreeNode(CStr(ChangeMessages("TypesOfCurrency")))
        ParentCurrency.Tag = 0
        ds = Currency.GetAll_CurrencyInformations()
        For RowCurrency = 0 To ds.Tables.Item(0).Rows.Count - 1
            Dim Child As New TreeNode(ds.Tables.Item(0).Rows(RowCurrency).Item(1).ToString())
            Child.Tag = ds.Tables.Item(0).Rows(RowCurrency).Item(0).ToString()
            ParentCurrency.Nodes.Add(Child)
        Next
        TreeCurrency.Nodes.Add(ParentCurrency)
        ParentCurrency.ForeColor = Color.Red
    End Sub
    Private Sub TreeCurrency_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeCurrency.AfterSelect
        ' The lookup runs even for the root, whose Tag is 0. A root selection or an empty result
        ' clears and disables the boxes instead of filling them.
        Dim Data As DataSet = Currency.GetCurrencyInformations_ByID(TreeCurrency.SelectedNode.Tag)
        If (Data.Tables.Item(0).Rows.Count = 0) Or (TreeCurrency.SelectedNode.Level = 0) Then
            Call ClearComponetns()
            Call DisableControls()
            Exit Sub
        End If
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
        ' Save stays off while viewing, so an existing record can only be written after Update
        ' switches the form into edit mode.
        btn_StripSave.Enabled = False
        ' Columns 0 to 3 of the result map to ID, name, code and conversion value.
        txtCurrID.Text = Data.Tables.Item(0).Rows(0).Item(0).ToString
        txtCurrName.Text = Data.Tables.Item(0).Rows(0).Item(1).ToString
        txtCurrCode.Text = Data.Tables.Item(0).Rows(0).Item(2).ToString
        txtCurrValue.Text = Data.Tables.Item(0).Rows(0).Item(3).ToString
        txtCurrName.Focus()
    End Sub
    Private Sub ClearComponetns()
        txtCurrID.Clear()
        txtCurrName.Clear()
        txtCurrCode.Clear()
        txtCurrValue.Clear()
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        oper = 1
        Call EnableControls()
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        Call ClearComponetns()
        ' The proposed ID is the last serial plus one. Val reads only leading digits, so a result
        ' such as "7" gives 8, and a result with no leading digits gives 0 and therefore 1.
        txtCurrID.Text = Val(Currency.GetLastSrl_Currency()) + 1
        txtCurrName.Focus()
    End Sub
    Private Sub EnableControls()
        txtCurrCode.Enabled = True
        txtCurrName.Enabled = True
        txtCurrValue.Enabled = True
    End Sub

    Private Sub DisableControls()
        txtCurrCode.Enabled = False
        txtCurrName.Enabled = False
        txtCurrValue.Enabled = False
    End Sub
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Call UpdateCurrency()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        Call DeleteCurrency()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        Call DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        Call ClearComponetns()
        Call Load_TreeCurrency()
        Call ClearComponetns()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        If oper = 1 Then
            'Save To Data Base
            If Validation() Then Exit Sub
            'Save New Currency
            Dim Save As New Currency(txtCurrID.Text, txtCurrName.Text,
                                     txtCurrCode.Text, txtCurrValue.Text)
            Dim ID As Integer = Save.SaveCurrency()
            ' A return of -1 is treated as failure: no message is shown and the boxes keep their
            ' input.
            If ID = -1 Then Exit Sub
            Dim Msg As New frm_Msg(CStr(ChangeMessages("SaveComplitedSuccesfully")), False, 0)
            Msg.ShowDialog()
            Call DisableControls()
            Call ClearComponetns()
            Call Load_TreeCurrency()

        Else

            If Validation() Then Exit Sub
            ' Button2 makes No the default. DialogResult.Yes and MsgBoxResult.Yes share the value
            ' 6, so the comparison below works across the two enums.
            Dim Reply As MsgBoxResult = (MessageBox.Show(CStr(ChangeMessages("AreYouSureYouWantToUpdateInformation")),
                                                         CStr(ChangeMessages("EditRecord")),
                                                         MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                                         MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
            If Reply = MsgBoxResult.Yes Then
                'Modify Currency
                POSBuissnes.Currency.ModifyCurrency(Val(txtCurrID.Text), txtCurrName.Text,
                                     txtCurrCode.Text, txtCurrValue.Text)
                Dim Msg As New frm_Msg(CStr(ChangeMessages("UpdateSuccessfully")), False, 0)
                Msg.ShowDialog()
                Call ClearComponetns()
                Call DisableControls()
                Call Load_TreeCurrency()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the input is invalid, so callers stop on True. The value must convert with
    ''' CDbl and be above zero, so "0" or "-2.5" is rejected. Text that CDbl cannot convert raises
    ''' an exception here rather than returning.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txtCurrName) Then
            Return True
        ElseIf CheckEmptyText(txtCurrCode) Then
            Return True
        ElseIf CheckEmptyText(txtCurrValue) Then
            Return True
        ElseIf CDbl(txtCurrValue.Text) <= 0 Then
            Dim msg As New frm_Msg(CStr(ChangeMessages("ValueOfConversionMustBeGreaterThan0")), False, 0)
            msg.ShowDialog()
            Return True
        End If
        Return False
    End Function
    Private Sub UpdateCurrency()
        ' Only switches to edit mode; the write happens in SaveData when Save is clicked.
        oper = 2
        Call EnableControls()
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        txtCurrName.Focus()
    End Sub

    Private Sub DeleteCurrency()
        Dim Reply As MsgBoxResult
        ' The confirmation and result texts are picked directly by interface language rather than
        ' through ChangeMessages. No is the default button.
        If InterfaceLanguage = InterfaceArabic Then
            Reply = (MessageBox.Show("هل أنت متأكد من حذف السجل ؟", "حذف سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
        Else
            Reply = (MessageBox.Show("Are you sure you want to Delete ? ", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
        End If
        If Reply = MsgBoxResult.Yes Then
            ' The record removed is the one whose ID is in txtCurrID, read with Val.
            Currency.RemoveCurrency(Val(txtCurrID.Text))
            If InterfaceLanguage = InterfaceArabic Then
                Dim Msg As New frm_Msg("تمت عمليه الحذف بنجاح", False, 0)
                Msg.ShowDialog()
            Else
                Dim msg As New frm_Msg("Delete Successfully", False, 0)
                msg.ShowDialog()
            End If
            Call ClearComponetns()
            Call DisableControls()
            Call Load_TreeCurrency()
        End If
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub txtCurrName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCurrName.KeyPress, txtCurrCode.KeyPress
        ' Asc gives the character code, and Keys.Enter is 13, the carriage return produced by the
        ' Enter key, so Enter moves focus to the next control.
        Dim charKeyPress As Short = Asc(e.KeyChar)
        If charKeyPress = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next control; every other key goes to numeric_ with ValidType.Dob, which
    ''' keeps the value box numeric for the CDbl check in Validation.
    ''' </summary>
    Private Sub txtCurrValue_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCurrValue.KeyPress
        Dim charKeyPress As Short = Asc(e.KeyChar)
        If charKeyPress = Keys.Enter Then
            SendKeys.Send("{TAB}")
        Else
            Call numeric_(txtCurrValue, e, ValidType.Dob)
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
