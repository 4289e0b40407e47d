Imports POSBuissnes

''' <summary>
''' An item's notes and flavours (Flavors rows of the item's P_ID), each with its layer, price and
''' value, and how many of its layer must and may be chosen; the sales screen's picker (frm_Flavors)
''' offers them on the item's line and adds their price.
''' </summary>
Public Class frm_ProductNote
    ''' <summary>
    ''' The one Flavors instance serves the grid search, the next number, and the insert, update and
    ''' delete calls below.
    ''' </summary>
    Dim oFlavors As New Flavors

    Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    ''' <summary>1 after New and 2 after Update; Save does nothing for any other value.</summary>
    Private opr As Integer

    Private Sub frm_ProductNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(Me.ToolStrip1)
        FillSubCategoryCombo(0, cmbSubCat, CompID, LocalBranchNo, True)
        ' Calls the handler directly, so the item list and the notes grid are filled for the first
        ' subcategory as soon as the form opens, not only after the user changes it.
        cmbSubCat_SelectedIndexChanged(cmbSubCat, EventArgs.Empty)
        DisableControls()
        SharedFunction.ChangeLanguage(Me)
        Me.Text = SharedFunction.ChangeMessages("ProductNote")
    End Sub

    Private Sub cmbSubCat_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSubCat.SelectedIndexChanged
        ' A null selection and a DataRowView selection (given while the list is still being bound)
        ' are skipped, so only a real key reaches the item query.
        If cmbSubCat.SelectedValue Is Nothing OrElse TypeOf cmbSubCat.SelectedValue Is DataRowView Then Exit Sub
        cmbProduct.DisplayMember = If(InterfaceLanguage = InterfaceArabic, "P_ADesc", "P_EDesc")
        cmbProduct.ValueMember = "P_ID"
        ' DataSource is set after DisplayMember and ValueMember, so FillNotes, fired by the item
        ' combo's selection change, reads P_ID values.
        cmbProduct.DataSource = Product.SelectProdectBycat(cmbSubCat.SelectedValue, CompID, LocalBranchNo)
    End Sub

    ''' <summary>The notes of the chosen item.</summary>
    Private Sub FillNotes() Handles cmbProduct.SelectedIndexChanged
        If cmbProduct.SelectedValue Is Nothing OrElse TypeOf cmbProduct.SelectedValue Is DataRowView Then Exit Sub
        ' Every flavour row is fetched, sorted by layer and then code, and narrowed on the client
        ' by a RowFilter. P_ID is quoted as text, while CompID and BranchID are compared as
        ' numbers.
        Dim notes As New DataView(oFlavors.Flavors_Search("", " ORDER BY F_Layer, F_ID").Tables(0))
        notes.RowFilter = "P_ID = '" & cmbProduct.SelectedValue.ToString & "' AND CompID = " & CompID & " AND BranchID = " & LocalBranchNo
        gvFlavors.DataSource = notes
    End Sub

    ''' <summary>
    ''' Editing locks both combos, so a note being saved stays tied to the item it was opened under.
    ''' The code box is always off, because its value comes only from GetMaxNo or a grid click.
    ''' </summary>
    Private Sub EnableControls(ByVal enable As Boolean)
        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is TextBox OrElse TypeOf ctrl Is NumericUpDown Then ctrl.Enabled = enable
        Next
        cmbSubCat.Enabled = Not enable
        cmbProduct.Enabled = Not enable
        txtFlavCode.Enabled = False
        btn_StripSave.Enabled = enable
    End Sub

    Private Sub DisableControls()
        opr = 0
        EnableControls(False)
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    ''' <summary>True means stop: an item and the note's name are required.</summary>
    Private Function Validation() As Boolean
        If cmbProduct.SelectedValue Is Nothing Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("pleaseselectproduct"), False, 0)
            msg.ShowDialog()
            Return True
        ElseIf txtFlavName.Text.Trim = "" Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterNote"), False, 0)
            msg.ShowDialog()
            txtFlavName.Focus()
            Return True
        End If
        Return False
    End Function

    Private Sub gvFlavors_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gvFlavors.CellClick
        ' Header clicks (row -1) are ignored. Clicks during New or Update (opr not 0) are also
        ' ignored, so the record being edited is not overwritten by another row.
        If e.RowIndex < 0 OrElse opr <> 0 Then Exit Sub
        Dim r As DataGridViewRow = gvFlavors.Rows(e.RowIndex)
        txtFlavCode.Text = r.Cells("F_ID").Value.ToString
        txtFlavName.Text = r.Cells("F_ADesc").Value.ToString
        txtFlavPrice.Text = r.Cells("F_Price").Value.ToString
        txtFlavValue.Text = r.Cells("F_Cost").Value.ToString
        nudLayer.Value = Val(r.Cells("F_Layer").Value.ToString)
        nudRequired.Value = Val(r.Cells("RequiredFlavor").Value.ToString)
        nudMaximum.Value = Val(r.Cells("MaximumFlavor").Value.ToString)
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        opr = 1
        ClearComponetns()
        EnableControls(True)
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ' The new code is the next F_ID for this company and branch. It is shown in the locked box
        ' and saved as the note's code.
        txtFlavCode.Text = oFlavors.GetMaxNo("Flavors", "F_ID", "", CompID, LocalBranchNo)
        txtFlavName.Focus()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        opr = 2
        EnableControls(True)
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' opr 0 means neither New nor Update was pressed. Validation returning True means it has
        ' already shown its message.
        If opr = 0 OrElse Validation() Then Exit Sub
        If opr = 1 Then
            ' The one note name is passed as both descriptions, and the required and maximum
            ' counts go last.
            oFlavors.Flavors_Insert(Val(txtFlavCode.Text), cmbProduct.SelectedValue.ToString, nudLayer.Value, txtFlavName.Text, txtFlavName.Text, Val(txtFlavValue.Text), True, True, "", 0, 0, 0, 0,
                                    Val(txtFlavPrice.Text), False, "", 0, CompID, LocalBranchNo, nudRequired.Value, nudMaximum.Value)
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            msg.ShowDialog()
        Else
            ' Update asks first, with No as the default. Answering No keeps edit mode and the
            ' typed values.
            If MessageBox.Show(SharedFunction.ChangeMessages("AreYouSureYouWantToUpdateInformation"), SharedFunction.ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            oFlavors.Flavors_Update(Val(txtFlavCode.Text), cmbProduct.SelectedValue.ToString, nudLayer.Value, txtFlavName.Text, txtFlavName.Text, Val(txtFlavValue.Text), True, True, "", 0, 0, 0, 0,
                                    Val(txtFlavPrice.Text), False, "", 0, nudRequired.Value, nudMaximum.Value)
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            msg.ShowDialog()
        End If
        ' Back to browse mode (opr 0) with empty boxes and a reloaded grid, so the new or changed
        ' row shows.
        RefreshForm()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        If MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("ProductNote"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        ' The code comes from the last grid row clicked. Delete is only enabled after such a click
        ' and is turned off again by DisableControls.
        oFlavors.Flavors_Delete(Val(txtFlavCode.Text))
        Dim msg As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
        msg.ShowDialog()
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Also bound to the toolbar's refresh button, where it throws away unsaved edits and leaves
    ''' New or Update mode.
    ''' </summary>
    Private Sub RefreshForm() Handles btn_StripRefresh.Click
        ClearComponetns()
        DisableControls()
        FillNotes()
    End Sub

    Private Sub ClearComponetns()
        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then ctrl.Text = ""
        Next
        ' Defaults for a fresh note: layer 1, nothing required, and at most one choice from its
        ' layer.
        nudLayer.Value = 1
        nudRequired.Value = 0
        nudMaximum.Value = 1
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
End Class
