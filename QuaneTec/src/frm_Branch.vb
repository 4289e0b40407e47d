Imports POSBuissnes

''' <summary>
''' The company's branches, with the fields that Branchs.AddBranchs takes (the first-run wizard adds
''' the main one): its type (0 head office, 1 branch), stores, points, notes and the connection to
''' its database that the branch jobs use.
''' </summary>
Public Class frm_Branch

    ''' <summary>
    ''' The layout language is set before InitializeComponent builds the controls.
    ''' </summary>
    Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    ''' <summary>1 after New and 2 after Update; Save does nothing for any other value.</summary>
    Private opr As Integer

    ''' <summary>
    ''' Both store combos are filled before the grid is bound, so a later row click can select
    ''' stores by value. DisableControls then leaves the form in browse mode with opr at 0.
    ''' </summary>
    Private Sub frm_Branch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeToolStripLanguage(Me.ToolStrip1)
        FillStoresCombos(cmbPurchasesStore)
        FillStoresCombos(cmbSalesStore)
        gvBranchs.DataSource = Branchs.GetAll_BranchsInformations(CompID)
        DisableControls()
        SharedFunction.ChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' Only TextBoxes and ComboBoxes directly inside GroupBox1 are toggled. txtBranchNo stays
    ''' disabled in every mode, because its value comes from GetLastSrl_Branchs or from the clicked
    ''' row. Save follows the same flag.
    ''' </summary>
    Private Sub EnableControls(ByVal enable As Boolean)
        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is TextBox OrElse TypeOf ctrl Is ComboBox Then ctrl.Enabled = enable
        Next
        txtBranchNo.Enabled = False
        btn_StripSave.Enabled = enable
    End Sub

    ''' <summary>
    ''' In browse mode only New is offered. Update and Delete wait for a grid row to be clicked.
    ''' Resetting opr to 0 makes Save refuse to run and lets grid clicks load rows again.
    ''' </summary>
    Private Sub DisableControls()
        EnableControls(False)
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        opr = 0
    End Sub

    ''' <summary>True means stop: the Arabic name and the branch type are required.</summary>
    Private Function Validation() As Boolean
        ' The name check runs first, so the branch type is checked only when CheckEmptyText
        ' returns False.
        If CheckEmptyText(txtBranchNameAr) Then Return True
        ' An index of -1 means no type is chosen. ClearComponetns sets this, so every new branch
        ' must pick a type.
        If cmbBranchType.SelectedIndex = -1 Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("MustSelectBranchType"), False, 0)
            msg.ShowDialog()
            cmbBranchType.Focus()
            Return True
        End If
        Return False
    End Function

    Private Sub gvBranchs_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gvBranchs.CellClick
        ' Header clicks arrive with RowIndex -1. While adding or editing (opr not 0), clicks are
        ' ignored so typed values are not overwritten.
        If e.RowIndex < 0 OrElse opr <> 0 Then Exit Sub
        Dim r As DataGridViewRow = gvBranchs.Rows(e.RowIndex)
        txtBranchNo.Text = r.Cells("BranchNo").Value.ToString
        txtBranchNameAr.Text = r.Cells("BranchNameAr").Value.ToString
        txtBranchNameEn.Text = r.Cells("BranchNameEn").Value.ToString
        ' The stored type is used directly as the combo index, so type 1 selects the second item.
        ' Val reads an empty value as 0.
        cmbBranchType.SelectedIndex = Val(r.Cells("BranchType").Value.ToString)
        ' SelectedValue is matched against the store combos' values filled at Load.
        cmbPurchasesStore.SelectedValue = r.Cells("PurchasesStore").Value
        cmbSalesStore.SelectedValue = r.Cells("SalesStore").Value
        txtAdmainPoint.Text = r.Cells("AdmainPoint").Value.ToString
        txtAlterNativePoint.Text = r.Cells("AlterNativePoint").Value.ToString
        txtCompNote.Text = r.Cells("CompNote").Value.ToString
        txtBranchNote.Text = r.Cells("BranchNote").Value.ToString
        txtIPAdress.Text = r.Cells("IPAdress").Value.ToString
        txtDBName.Text = r.Cells("DBName").Value.ToString
        txtPass.Text = r.Cells("Pass").Value.ToString
        ' Once a row is loaded, Update and Delete act on the number now in txtBranchNo.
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
        ' The proposed number is read from GetLastSrl_Branchs and cannot be typed over.
        txtBranchNo.Text = Branchs.GetLastSrl_Branchs(CompID)
        txtBranchNameAr.Focus()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        ' Update only unlocks the fields already loaded from the clicked row, number included.
        opr = 2
        EnableControls(True)
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        If opr = 0 OrElse Validation() Then Exit Sub
        If opr = 1 Then
            ' A store combo with no selection gives Nothing. Appending "" turns that into an empty
            ' string, which Val reads as 0, while a value of 3 gives "3" and then 3. Point boxes
            ' holding text that is not numeric are likewise saved as 0.
            Branchs.AddBranchs(txtBranchNo.Text, txtBranchNameAr.Text, txtBranchNameEn.Text, cmbBranchType.SelectedIndex, Val(cmbPurchasesStore.SelectedValue & ""), Val(cmbSalesStore.SelectedValue & ""),
                               Val(txtAdmainPoint.Text), Val(txtAlterNativePoint.Text), txtCompNote.Text, txtBranchNote.Text, txtIPAdress.Text, txtDBName.Text, txtPass.Text, CompID)
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            msg.ShowDialog()
        Else
            ' Button2 (No) is the default. Answering No leaves the form in edit mode with opr
            ' still 2.
            If MessageBox.Show(SharedFunction.ChangeMessages("AreYouSureYouWantToUpdateInformation"), SharedFunction.ChangeMessages("EditRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            ' The arguments are passed in the same order as AddBranchs.
            Branchs.UpdateBranchs(txtBranchNo.Text, txtBranchNameAr.Text, txtBranchNameEn.Text, cmbBranchType.SelectedIndex, Val(cmbPurchasesStore.SelectedValue & ""), Val(cmbSalesStore.SelectedValue & ""),
                                  Val(txtAdmainPoint.Text), Val(txtAlterNativePoint.Text), txtCompNote.Text, txtBranchNote.Text, txtIPAdress.Text, txtDBName.Text, txtPass.Text, CompID)
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
            msg.ShowDialog()
        End If
        ' After either save, the form returns to browse mode and the grid is read again.
        RefreshForm()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        ' No is the default answer. The branch number is passed through Val, so an empty box gives
        ' 0.
        If MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("MBranches"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        Branchs.DeleteBranchs(Val(txtBranchNo.Text), CompID)
        Dim msg As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
        msg.ShowDialog()
        RefreshForm()
    End Sub

    ''' <summary>
    ''' This also handles the toolbar refresh button, which discards any unsaved edit.
    ''' </summary>
    Private Sub RefreshForm() Handles btn_StripRefresh.Click
        ClearComponetns()
        DisableControls()
        gvBranchs.DataSource = Branchs.GetAll_BranchsInformations(CompID)
    End Sub

    ''' <summary>
    ''' Only TextBoxes are cleared. The store combos keep their selections, but the type combo is
    ''' reset so Validation asks for it.
    ''' </summary>
    Private Sub ClearComponetns()
        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then ctrl.Text = ""
        Next
        cmbBranchType.SelectedIndex = -1
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
End Class
