Imports POSBuissnes

''' <summary>
''' The scale types: each is keyed by the two first digits of its labels' barcodes (ClassType, read
''' by the sales screen), says whether those barcodes carry a weight or a price, and where the item
''' card's scale page exports the scale items for its model and what it runs after.
''' </summary>
Public Class frm_ScaleSettings

    Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    ''' <summary>1 after New and 2 after Update; Save does nothing for any other value.</summary>
    Private opr As Integer

    ''' <summary>
    ''' DisableControls runs after the grid is bound. It leaves opr at 0 and the edit fields locked
    ''' until New or a grid row is chosen.
    ''' </summary>
    Private Sub frm_ScaleSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(Me.ToolStrip1)
        gvScales.DataSource = Scales.SelectAll_ScaleSettings
        DisableControls()
        SharedFunction.ChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' Every control directly in GroupBox1 is toggled except labels, tool strips and grids. The
    ''' ClassType key box opens only in New mode (opr = 1), so callers must set opr before calling.
    ''' An Update therefore cannot change the key it is saved under.
    ''' </summary>
    Private Sub EnableControls(ByVal enable As Boolean)
        For Each ctrl As Control In GroupBox1.Controls
            If Not TypeOf ctrl Is Label AndAlso Not TypeOf ctrl Is ToolStrip AndAlso Not TypeOf ctrl Is DataGridView Then ctrl.Enabled = enable
        Next
        txtClassType.Enabled = enable AndAlso opr = 1
        btn_StripSave.Enabled = enable
    End Sub

    Private Sub DisableControls()
        ' Resetting opr to 0 makes Save do nothing and lets grid clicks load rows again.
        opr = 0
        EnableControls(False)
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    ''' <summary>True means stop: the key (a number) and the name are required.</summary>
    Private Function Validation() As Boolean
        ' Empty fields are checked before the number test, so a blank key is reported as empty. A
        ' key such as "A1" gets the numbers-only message and the focus.
        If CheckEmptyText(txtClassType) OrElse CheckEmptyText(txtScaleName) Then Return True
        If Not IsNumeric(txtClassType.Text) Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            msg.ShowDialog()
            txtClassType.Focus()
            Return True
        End If
        Return False
    End Function

    Private Sub gvScales_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gvScales.CellClick
        ' Header clicks (RowIndex -1) are ignored. Clicks while New or Update is open are also
        ' ignored, so unsaved edits are not overwritten.
        If e.RowIndex < 0 OrElse opr <> 0 Then Exit Sub
        ' The row is read again from the data layer by its ClassType rather than from the grid
        ' cells.
        Dim dt As DataTable = Scales.SelectScaleSettings_ByID(gvScales.Rows(e.RowIndex).Cells("ClassType").Value)
        If dt.Rows.Count = 0 Then Exit Sub
        txtClassType.Text = dt.Rows(0)("ClassType").ToString
        txtScaleName.Text = dt.Rows(0)("ScaleName").ToString
        txtExportPath.Text = dt.Rows(0)("ExportPath").ToString
        txtRunPath.Text = dt.Rows(0)("RunPath").ToString
        txtConversionFactor.Text = dt.Rows(0)("ConversionFactor").ToString
        ' A null flag shows as unchecked; otherwise the stored value is used.
        CB_ScaleWeight.Checked = IIf(IsDBNull(dt.Rows(0)("ScaleWeight")), False, dt.Rows(0)("ScaleWeight"))
        CB_ScalePrice.Checked = IIf(IsDBNull(dt.Rows(0)("ScalePrice")), False, dt.Rows(0)("ScalePrice"))
        ' Val of a null model's empty text gives 0.
        nudScaleModel.Value = Val(dt.Rows(0)("ScaleModel").ToString)
        chkHideFirstRow.Checked = IIf(IsDBNull(dt.Rows(0)("HideFirstRow")), False, dt.Rows(0)("HideFirstRow"))
        ' Update and Delete are offered only once a row has been loaded.
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        ' opr is set before EnableControls, so the key box opens for a new scale.
        opr = 1
        ClearComponetns()
        EnableControls(True)
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        txtClassType.Focus()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        ' opr = 2 keeps the key box locked, so the update goes to the ClassType that was loaded.
        opr = 2
        EnableControls(True)
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' Save is ignored unless New or Update set opr.
        If opr = 0 OrElse Validation() Then Exit Sub
        If opr = 1 Then
            ' Val turns an empty conversion factor into 0.
            Scales.AddScales(Val(txtClassType.Text), txtScaleName.Text, txtExportPath.Text, txtRunPath.Text, Val(txtConversionFactor.Text), CB_ScaleWeight.Checked, CB_ScalePrice.Checked, nudScaleModel.Value, chkHideFirstRow.Checked)
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            msg.ShowDialog()
        Else
            ' The default button is No. Declining leaves the form in edit mode, because
            ' RefreshForm is not reached.
            If MessageBox.Show(SharedFunction.ChangeMessages("AreYouSureYouWantToUpdateInformation"), SharedFunction.ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            Scales.UpdateScales(Val(txtClassType.Text), txtScaleName.Text, txtExportPath.Text, txtRunPath.Text, Val(txtConversionFactor.Text), CB_ScaleWeight.Checked, CB_ScalePrice.Checked, nudScaleModel.Value, chkHideFirstRow.Checked)
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            msg.ShowDialog()
        End If
        RefreshForm()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        If MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("Scales"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        ' The scale is deleted by the key in txtClassType, which is the row last loaded from the
        ' grid.
        Scales.DeleteScales(Val(txtClassType.Text))
        Dim msg As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
        msg.ShowDialog()
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Also runs from the Refresh button. It clears the fields, resets opr through DisableControls,
    ''' and reloads the grid.
    ''' </summary>
    Private Sub RefreshForm() Handles btn_StripRefresh.Click
        ClearComponetns()
        DisableControls()
        gvScales.DataSource = Scales.SelectAll_ScaleSettings
    End Sub

    Private Sub ClearComponetns()
        For Each ctrl As Control In GroupBox1.Controls
            ' Only text boxes and check boxes directly inside GroupBox1 are cleared. The model
            ' spinner is neither, so it is reset on its own.
            If TypeOf ctrl Is TextBox Then ctrl.Text = ""
            If TypeOf ctrl Is CheckBox Then CType(ctrl, CheckBox).Checked = False
        Next
        nudScaleModel.Value = 0
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
End Class
