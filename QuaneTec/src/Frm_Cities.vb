' Maintains the city list as a tree of city names loaded from POSBuissnes.Cities, with a detail
' panel holding the number and the Arabic and English names. Selecting a tree node fills the
' panel. New and Update set the Opr mode, and Save then adds or modifies the record to match that
' mode. After each change the tree is rebuilt from the store. Paired helpers switch the enabled
' state of the buttons and text boxes together, so each mode leaves a fixed set of buttons usable.
' The form starts the on-screen keyboard process when it loads and kills it when it closes.
Imports POSBuissnes

Public Class Frm_Cities
    ''' <summary>
    ''' Current save mode: 1 after New and 2 after Update. Any other value, including the initial 0,
    ''' makes Save only reset the form.
    ''' </summary>
    Dim Opr As Integer
    ''' <summary>
    ''' Handle to the on-screen keyboard started by visibleKeyboard. It is kept so a second click
    ''' does not start another copy and so the form can end it on close.
    ''' </summary>
    Dim oskProcess As Process

    Public Sub New()
        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()


    End Sub
    Private Sub frmCities_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        VisibleBtn(Me, Me.MdiParent)

    End Sub

    Private Sub frmCities_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip2)
        ChangeLanguage(Me)

        Load_TreeCities()

        visibleKeyboard()

    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch with one red root (Tag 0) and one child per row of the city
    ''' table. Each child is captioned with column 1 under the Arabic interface or column 2
    ''' otherwise, and tagged with column 0 as a string id. The Clear keeps repeated reloads after
    ''' save, update or delete from duplicating nodes.
    ''' </summary>
    Private Sub Load_TreeCities()
        Dim i As Integer
        Dim ds As DataSet
        Dim Mainnode As TreeNode
        Dim Childnode As TreeNode

        TreeCities.Nodes.Clear()

        Mainnode = New TreeNode(ChangeMessages("Cities"))
        ' The root is still looked up in AfterSelect, but its level 0 makes it count as no
        ' selection.
        Mainnode.Tag = 0

        ds = POSBuissnes.Cities.GetAll_CitiesInformations

        For i = 0 To ds.Tables(0).Rows.Count - 1

            If InterfaceLanguage = InterfaceArabic Then
                Childnode = New TreeNode(ds.Tables(0).Rows(i).Item(1).ToString)
                Childnode.Tag = ds.Tables(0).Rows(i).Item(0).ToString
                Mainnode.Nodes.Add(Childnode)
            Else
                Childnode = New TreeNode(ds.Tables(0).Rows(i).Item(2).ToString)
                Childnode.Tag = ds.Tables(0).Rows(i).Item(0).ToString
                Mainnode.Nodes.Add(Childnode)
            End If
        Next

        TreeCities.Nodes.Add(Mainnode)
        Mainnode.ForeColor = Color.Red

    End Sub


    Private Sub TreeCities_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCities.AfterSelect

        Dim ds As DataSet
        ds = POSBuissnes.Cities.GetCitiesInformations_ByID(TreeCities.SelectedNode.Tag)

        ' An id with no matching row, or the root node, clears and locks the panel. Otherwise the
        ' row fills the fields and only Update and Delete are offered. Save is switched off here
        ' because EnableControls leaves it on.
        If ds.Tables(0).Rows.Count = 0 Or TreeCities.SelectedNode.Level = 0 Then
            ClearComponetns()
            DisableControls()
        Else
            EnableControls()
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            btn_StripSave.Enabled = False
            txtCitiesNo.Text = ds.Tables.Item(0).Rows(0).Item(0).ToString
            txtCitiesAName.Text = ds.Tables.Item(0).Rows(0).Item(1).ToString
            txtCitiesEName.Text = ds.Tables.Item(0).Rows(0).Item(2).ToString
            txtCitiesAName.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Switches to add mode and proposes the next number. For example, if GetLastSrl_Cities returns
    ''' "7", Val gives 7 and the box shows 8. The fields are cleared before the number is written,
    ''' since ClearComponetns would otherwise wipe it.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1

        EnableControls()
        btn_StripSave.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False

        ClearComponetns()
        txtCitiesNo.Text = Val(POSBuissnes.Cities.GetLastSrl_Cities) + 1
        txtCitiesAName.Focus()


    End Sub

    ''' <summary>
    ''' Unlocks the two name boxes and, through DisableButtons, leaves only Save clickable, with
    ''' Exit disabled too. The edit must then be saved or refreshed away.
    ''' </summary>
    Private Sub EnableControls()

        DisableButtons()
        txtCitiesAName.Enabled = True
        txtCitiesEName.Enabled = True

    End Sub
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True

    End Sub
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False

    End Sub
    ''' <summary>
    ''' The inverse of EnableControls: the names are locked and only New and Exit stay usable.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()
        txtCitiesAName.Enabled = False
        txtCitiesEName.Enabled = False

    End Sub

    ''' <summary>
    ''' Returns True, meaning stop, when CheckEmptyText reports the Arabic name empty. When a name
    ''' is present the function ends without a Return and yields False, so callers proceed. Only the
    ''' Arabic name is checked.
    ''' </summary>
    Private Function Validation() As Boolean

        If CheckEmptyText(txtCitiesAName) = True Then

            Return True
        End If

    End Function
    ''' <summary>
    ''' Builds a Cities object from the three boxes and saves it. A returned id of -1 leaves the
    ''' panel as it is. Any other id shows the success dialog, locks and clears the panel, and
    ''' reloads the tree.
    ''' </summary>
    Private Sub AddNewRecord()
        Dim Cities As Cities
        Dim Id As Integer

        If Validation() = True Then Exit Sub

        Cities = New Cities(txtCitiesNo.Text, txtCitiesAName.Text, txtCitiesEName.Text)
        Id = Cities.SaveCities()

        If Id = -1 Then
            Exit Sub

        Else
            Dim frmMessage = New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0)
            frmMessage.ShowDialog()


            DisableControls()
            ClearComponetns()

            Load_TreeCities()
            txtCitiesNo.Clear()
        End If

    End Sub
    Private Sub UpdateRecord()

        If Validation() = True Then Exit Sub

        Dim Result As MsgBoxResult

        ' Update asks before writing, with Yes as the default button, whereas Delete defaults to
        ' No.
        Result = MessageBox.Show(ChangeMessages("UpdateChangedInformation"), ChangeMessages("EditInformation"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        If Result = MsgBoxResult.Yes Then

            ' The number box is disabled in update mode, so this number still identifies the row
            ' that was selected.
            POSBuissnes.Cities.ModifyCities(Val(txtCitiesNo.Text), txtCitiesAName.Text, txtCitiesEName.Text)

            Dim frmMessage = New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frmMessage.ShowDialog()

        End If
        ' The reset runs whether or not the user confirmed, so answering No also discards the
        ' edits.
        ClearComponetns()
        DisableControls()

        Load_TreeCities()
        txtCitiesNo.Clear()
    End Sub
    ''' <summary>
    ''' Chooses add or update from Opr, then always resets and reloads, so the form ends in the
    ''' locked state whichever path ran.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click

        If Opr = 1 Then
            If Validation() = True Then Exit Sub
            AddNewRecord()
        ElseIf Opr = 2 Then
            If Validation() = True Then Exit Sub
            UpdateRecord()
        End If

        DisableControls()
        ClearComponetns()

        Load_TreeCities()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click

        Opr = 2
        EnableControls()
        ' Locks the number so the id of the record being edited cannot change.
        txtCitiesNo.Enabled = False
        txtCitiesAName.Focus()

    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        Dim Result As MsgBoxResult

        Result = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("Delete"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If Result = MsgBoxResult.Yes Then

            ' Deletes by the number AfterSelect copied from the selected row. On No the panel is
            ' left untouched.
            POSBuissnes.Cities.RemoveCities(Val(txtCitiesNo.Text))
            Dim frmMessage = New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
            frmMessage.ShowDialog()

            ClearComponetns()
            DisableControls()
            Load_TreeCities()

        End If
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click

        ' DisableControls already turns off Save, Update and Delete, so the form is locked before
        ' the fields are cleared and the tree reloaded.
        DisableControls()
        btn_StripSave.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        ClearComponetns()
        Load_TreeCities()
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub


    Private Sub ClearComponetns()
        txtCitiesNo.Clear()
        txtCitiesAName.Clear()
        txtCitiesEName.Clear()
    End Sub

    Private Sub txtCitiesAName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCitiesAName.GotFocus
        ' The Arabic field uses the second installed input language when at least two are
        ' installed.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        End If
    End Sub

    Private Sub txtCitiesEName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCitiesEName.GotFocus
        ' The English field switches to the first installed input language.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub
    Private Sub txtCitiesAName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCitiesAName.KeyPress, txtCitiesEName.KeyPress

        Dim keyAscii As Short

        keyAscii = Asc(e.KeyChar)

        'Enter
        If keyAscii = 13 Then
            ' Makes Enter move focus to the next control like Tab, in both name boxes.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCitiesAName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCitiesAName.LostFocus

        ' Leaving the Arabic box restores the first installed input language.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

    End Sub

    Private Sub brtn_Keyboard1_Click(sender As Object, e As EventArgs) Handles brtn_Keyboard1.Click
        visibleKeyboard()
    End Sub
    ''' <summary>
    ''' Starts osk only when no process is tracked or the tracked one has exited. An exited process
    ''' is closed to release its handle before it is replaced. This runs on load and from the
    ''' keyboard button.
    ''' </summary>
    Private Sub visibleKeyboard()
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close() ' إغلاق العملية السابقة إن وجدت
            End If
            oskProcess = Process.Start("osk") ' فتح لوحة المفاتيح

        End If
    End Sub
    Private Sub Frm_Cities_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        UnVisibleKeyBoard()
    End Sub
    ''' <summary>
    ''' Kill can throw, for instance when the keyboard was already closed. The error is ignored so
    ''' that Close and clearing the field still run, which lets a later visibleKeyboard start a
    ''' fresh process.
    ''' </summary>
    Private Sub UnVisibleKeyBoard()
        If oskProcess IsNot Nothing Then
            ' Try to close the process if it's already open
            Try
                oskProcess.Kill()
            Catch ex As Exception
                ' Ignore any errors that might occur
            End Try
            oskProcess.Close()
            oskProcess = Nothing
        End If
    End Sub
End Class
