' Maintains alert records (ID, active flag, Arabic and English descriptions, start and end dates
' and times) through a tree of existing alerts and a toolbar. Selecting a tree node writes the
' alert ID into txt_ID, and that box's TextChanged handler loads the record into the fields. New
' or Update sets Opr and unlocks the fields, then Save dispatches on Opr to insert or update,
' after which the tree is rebuilt and the fields are locked again. The form also starts the system
' on-screen keyboard on load and kills it on exit or close.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Public Class frm_Allert

#Region "Vars"
    ''' <summary>
    ''' Pending operation for Save: 1 means insert and 2 means update. It starts at 0, and Save does
    ''' nothing until New or Update has set it.
    ''' </summary>
    Dim Opr As Integer
    Dim frmstr As New frm_Store
#End Region

    Sub New()

        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "load & unload"
    Private Sub frmAllert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)
        ' The on-screen keyboard is opened by calling its click handler directly, so it appears as
        ' soon as the form loads.
        Load_TreeAllert()
        Call brtn_Keyboard1_Click(sender, e)
    End Sub
    Private Sub frmAllert_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The keyboard process is killed here as well as on Exit, so closing the window by other
        ' means does not leave it running.
        UnVisibleKeyBoard()
        Call gModule.VisibleBtn(Me, Me.MdiParent)
    End Sub
#End Region

#Region "TreeScripts"
    ''' <summary>
    ''' Rebuilds the tree with one root node tagged 0 and one child per alert row. Each child's Tag
    ''' is column 0, the ID, and its text is column 1 under the Arabic interface or column 2
    ''' otherwise.
    ''' </summary>
    Private Sub Load_TreeAllert()
        TreeAllert.Nodes.Clear()
        Dim crrentPageNode As TreeNode
        Dim allertNodes As TreeNode
        Dim dt As DataTable
        crrentPageNode = New TreeNode(ChangeMessages("Allerts"))
        crrentPageNode.Tag = 0
        dt = POSBuissnes.Allert.SelectAllert()
        For i = 0 To dt.Rows.Count - 1
            If (InterfaceLanguage = InterfaceArabic) Then
                allertNodes = New TreeNode(dt.Rows(i).Item(1).ToString())
                allertNodes.Tag = dt.Rows(i).Item(0).ToString()
                crrentPageNode.Nodes.Add(allertNodes)
            Else
                allertNodes = New TreeNode(dt.Rows(i).Item(2).ToString())
                allertNodes.Tag = dt.Rows(i).Item(0).ToString()
                crrentPageNode.Nodes.Add(allertNodes)
            End If
        Next
        TreeAllert.Nodes.Add(crrentPageNode)
        crrentPageNode.ForeColor = Color.Red
    End Sub
    ''' <summary>
    ''' Selecting the root, or a child whose ID no longer returns a row, clears the fields and turns
    ''' off Update and Delete. For a found child the ID goes into txt_ID, whose TextChanged handler
    ''' fills the remaining fields.
    ''' </summary>
    Private Sub TreeMainCategory_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeAllert.AfterSelect
        Dim Dt As DataTable

        Dt = POSBuissnes.Allert.selectAllert_ByID(CInt(TreeAllert.SelectedNode.Tag))
        If TreeAllert.SelectedNode.Level = 0 Then
            txt_ID.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            If Dt.Rows.Count = 0 Or TreeAllert.SelectedNode.Level = 0 Then
                txt_ID.Clear()
                ClearComponetns()
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
            Else
                btn_StripUpdate.Enabled = True
                btn_StripDelete.Enabled = True
                txt_ID.Text = Dt.Rows(0).Item(0).ToString()
            End If
        End If
    End Sub
#End Region

#Region "Btns"
    ''' <summary>
    ''' The fields are cleared before the next ID is written, because writing txt_ID fires its
    ''' TextChanged lookup. An unused ID finds no row and simply clears the fields again.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        txt_ID.Clear()
        ClearComponetns()
        txt_ID.Enabled = True
        txt_ID.Focus()
        ' Next ID is the stored maximum plus one. For example, a maximum of 7 gives 8.
        txt_ID.Text = Val(POSBuissnes.Allert.GetMaxAllertNo()) + 1
        txt_ID.SelectAll()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        txt_ID.Enabled = False
        txt_ADesc.Focus()

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        If TreeAllert.SelectedNode IsNot Nothing AndAlso TreeAllert.SelectedNode.Level = 1 Then
            DeleteRecord()
        End If

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        SaveRecordChanges()
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        txt_ID.Clear()
        ClearComponetns()
        Load_TreeAllert()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        UnVisibleKeyBoard()
        Me.Close()
    End Sub
#End Region

#Region "Crud Operations"
    ''' <summary>
    ''' Any Opr value other than 1 or 2 leaves Save without effect.
    ''' </summary>
    Private Sub SaveRecordChanges()
        If Opr = 1 Then
            Call AddNewRecord()
        ElseIf Opr = 2 Then
            Call UpdateRecord()
        End If
    End Sub
    ''' <summary>
    ''' Validation returns True when the input is invalid, so True aborts the insert.
    ''' </summary>
    Private Sub AddNewRecord()

        Dim res As Integer
        If Validation() Then
            Exit Sub
        End If
        res = CInt(POSBuissnes.Allert.Allert_Insert(CInt(txt_ID.Text), CB_InActive.Checked, txt_ADesc.Text, txt_EDesc.Text, dtp_FromDate.Value, dtp_ToDate.Value, dtp_FromTime.Value, dtp_ToTime.Value))
        ' A result of 0 counts as success. Both -1 and 1 show the same failure message and return
        ' early, leaving the fields editable so the user can correct them and save again.
        If res = 0 Then
            Dim msg As frm_Msg = New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            msg.ShowDialog()
        ElseIf res = -1 Then
            Dim msg As frm_Msg = New frm_Msg(ChangeMessages("UnsuccessfullySaveProductDescriptionalreadyusedpleaseChooseanothername"), False, 0)
            msg.ShowDialog()
            Exit Sub
        ElseIf res = 1 Then
            Dim msg As frm_Msg = New frm_Msg(ChangeMessages("UnsuccessfullySaveProductDescriptionalreadyusedpleaseChooseanothername"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If
        DisableControls()
        ClearComponetns()
        Load_TreeAllert()
        txt_ID.Clear()

    End Sub
    Private Sub UpdateRecord()
        Dim Msg As MsgBoxResult
        If Validation() Then
            Exit Sub
        End If
        ' The second button, No, is the default, so pressing Enter declines the update. The
        ' returned DialogResult is compared with vbYes, and both Yes values are 6.
        Msg = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("Edit"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Msg = vbYes Then
            Call POSBuissnes.Allert.Allert_Update(CInt(txt_ID.Text), CB_InActive.Checked, txt_ADesc.Text, txt_EDesc.Text, dtp_FromDate.Value, dtp_ToDate.Value, dtp_FromTime.Value, dtp_ToTime.Value)
            Dim frmMessage As frm_Msg = New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frmMessage.ShowDialog()
            ClearComponetns()
            DisableControls()
            Load_TreeAllert()
            txt_ID.Clear()
        End If
    End Sub
    ''' <summary>
    ''' The ID deleted is whatever txt_ID holds, which is the ID written there when the child node
    ''' was selected.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim Msg As MsgBoxResult
        If TreeAllert.SelectedNode.Level = 1 Then
            Msg = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("Delete"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Msg = vbYes Then
                POSBuissnes.Allert.Allert_Delete(CInt(Val(txt_ID.Text)))
                Dim frmMessage As frm_Msg = New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                frmMessage.ShowDialog()
                ClearComponetns()
                DisableControls()
                Load_TreeAllert()
            End If
        End If
    End Sub
#End Region

#Region "Controls"
    ''' <summary>
    ''' Edit mode leaves Save as the only enabled toolbar button, so the user must save or refresh
    ''' before using New, Update, Delete or Exit.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        txt_ID.Enabled = True
        txt_ADesc.Enabled = True
        txt_EDesc.Enabled = True
        CB_InActive.Enabled = True
        dtp_FromDate.Enabled = True
        dtp_FromTime.Enabled = True
        dtp_ToDate.Enabled = True
        dtp_ToTime.Enabled = True
    End Sub
    ''' <summary>
    ''' Update and Delete stay off here and are re-enabled only when a child node with an existing
    ''' record is selected.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    Private Sub DisableControls()
        EnableButtons()
        txt_ID.Enabled = False
        txt_ADesc.Enabled = False
        txt_EDesc.Enabled = False
        CB_InActive.Enabled = False
        dtp_FromDate.Enabled = False
        dtp_FromTime.Enabled = False
        dtp_ToDate.Enabled = False
        dtp_ToTime.Enabled = False
    End Sub
    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns True for invalid input, which is the opposite of the usual convention. The checks
    ''' run in order: txt_ID must be non-empty and numeric, then the Arabic description must be
    ''' non-empty. Only the numeric check shows its own message here.
    ''' </summary>
    Private Function Validation() As Boolean
        If CheckEmptyText(txt_ID) Then
            Return True
        End If

        If Not IsNumeric(txt_ID.Text) Then
            Dim msg As frm_Msg = New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            msg.ShowDialog()
            txt_ID.Focus()
            txt_ID.SelectAll()
            Return True
        End If

        If CheckEmptyText(txt_ADesc) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' All four pickers are reset to the current moment, not to a fixed default.
    ''' </summary>
    Private Sub ClearComponetns()
        txt_ADesc.Clear()
        txt_EDesc.Clear()
        CB_InActive.Checked = False
        dtp_FromDate.Value = Date.Now
        dtp_FromTime.Value = Date.Now
        dtp_ToDate.Value = Date.Now
        dtp_ToTime.Value = Date.Now

    End Sub


    Private Sub txtCatADesc_GotFocus(sender As Object, e As EventArgs) Handles txt_ADesc.GotFocus
        ' Index 1 is used for the Arabic box, when at least two input languages are installed,
        ' and 0 for the English box.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
    End Sub
    Private Sub txtCatEDesc_GotFocus(sender As Object, e As EventArgs) Handles txt_EDesc.GotFocus
        ' The English box always switches to the first installed input language.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub

    ''' <summary>
    ''' Pressing Enter (character 13) in the ID or description boxes sends Tab, which moves focus to
    ''' the next control.
    ''' </summary>
    Private Sub cmbStores_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_EDesc.KeyPress, txt_ADesc.KeyPress, txt_ID.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change to txt_ID, including typing and values written in code. A found row
    ''' fills all fields, and an ID with no row clears them. Val makes non-numeric text look up ID 0
    ''' instead of failing the conversion.
    ''' </summary>
    Private Sub txtCatNo_TextChanged(sender As Object, e As EventArgs) Handles txt_ID.TextChanged
        Dim Dt As DataTable

        Dt = POSBuissnes.Allert.selectAllert_ByID(CInt(Val(txt_ID.Text)))
        If Dt.Rows.Count > 0 Then
            CB_InActive.Checked = CBool(Dt.Rows(0).Item("IsActive").ToString())
            txt_ADesc.Text = Dt.Rows(0).Item("DiscriptionsAr").ToString()
            txt_EDesc.Text = Dt.Rows(0).Item("DiscriptionsEn").ToString()
            ' The stored dates and times go through their string form and CDate, so the parse
            ' follows the current culture.
            dtp_FromDate.Value = CDate(Dt.Rows(0).Item("StartDate").ToString())
            dtp_ToDate.Value = CDate(Dt.Rows(0).Item("EndDate").ToString())
            dtp_FromTime.Value = CDate(Dt.Rows(0).Item("Start_Time").ToString())
            dtp_ToTime.Value = CDate(Dt.Rows(0).Item("End_Time").ToString())
        Else
            ClearComponetns()
        End If
    End Sub

    Private Sub txtCatADesc_TextChanged(sender As Object, e As EventArgs) Handles txt_ADesc.TextChanged
        ' Each change to the Arabic description overwrites the English description with the same
        ' text.
        txt_EDesc.Text = txt_ADesc.Text
    End Sub

    ''' <summary>
    ''' Sets the global gStoreForm flag before showing a new store form modally.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        gStoreForm = True
        Dim frm As New frm_Store
        frm.ShowDialog()

    End Sub


    ''' <summary>
    ''' The same Enter-to-Tab behaviour applies to three of the pickers. The last picker is handled
    ''' separately below.
    ''' </summary>
    Private Sub dtpFromDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtp_FromDate.KeyPress, dtp_ToDate.KeyPress, dtp_FromTime.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub dtp_ToTime_KeyDown(sender As Object, e As KeyEventArgs) Handles dtp_ToTime.KeyDown
        ' Enter on the final picker sends focus back to txt_ID, which closes the keyboard entry
        ' cycle.
        If e.KeyData = Keys.Enter Then
            txt_ID.Focus()
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Handle to the on-screen keyboard process started by this form. It is shared by the keyboard
    ''' button and UnVisibleKeyBoard.
    ''' </summary>
    Dim oskProcess As Process

    Private Sub brtn_Keyboard1_Click(sender As Object, e As EventArgs) Handles btn_Keyboard1.Click

        ' A new keyboard is started only if none is tracked or the tracked one has exited. An
        ' exited handle is closed first to release it.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If Not oskProcess Is Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If

            ' Open the On-Screen Keyboard.
            oskProcess = Process.Start("osk")
        End If

    End Sub
    Public Sub UnVisibleKeyBoard()
        If oskProcess IsNot Nothing Then
            ' Kill throws if the process has already exited, so the exception is ignored. Close
            ' and Nothing then reset the handle, so the next click starts a fresh keyboard.
            Try
                oskProcess.Kill()
            Catch ex As Exception
            End Try
            oskProcess.Close()
            oskProcess = Nothing
        End If
    End Sub


End Class
