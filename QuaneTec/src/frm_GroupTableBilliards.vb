' Maintains billiard table groups: it lists stored groups in a tree and lets the user add, edit or
' delete one, with its name, a numeric barcode and an optional picture. Selecting a tree node
' loads that group into the text boxes through clsBilliardsTables, and the Opr field then records
' whether the form is browsing ("Refresh"), adding ("ADD") or editing ("Edit"). EnableButtons
' reads Opr, so every handler sets Opr before calling it. Save sends the fields to
' clsBilliardsTables and, only on success, copies the chosen picture into an Images folder beside
' the working directory, named after the group. After each successful change the tree is rebuilt
' from the database.
Imports System.IO
Imports POSBuissnes

Public Class frm_GroupTableBilliards

    ''' <summary>
    ''' Parent of the working directory; its Images subfolder holds the group pictures. For example,
    ''' a working directory of C:\App\bin gives C:\App\Images.
    ''' </summary>
    Dim mypath As DirectoryInfo = New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    ''' <summary>
    ''' Mode string read by EnableButtons and btnSave_Click; the comparisons are case-sensitive, so
    ''' "ADD" and "Edit" must be spelled exactly as they are.
    ''' </summary>
    Dim Opr As String
    Dim fs As FileStream
    Dim TablID As Integer
    ''' <summary>
    ''' File name of the group's picture inside Images, or "" for none. Validation sets it before a
    ''' save, and FillData sets it from the stored record.
    ''' </summary>
    Dim ImageName As String

    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so it runs before the designer has
    ''' created the controls.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        ChangeLayoutLanguage()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Switches typing to the second installed input language, so at least two languages must be
    ''' installed or the index throws.
    ''' </summary>
    Private Sub txtUnitADesc_GotFocus(sender As Object, e As EventArgs)
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
    End Sub


    ''' <summary>
    ''' Switches typing back to the first installed input language.
    ''' </summary>
    Private Sub txtUnitEDesc_GotFocus(sender As Object, e As EventArgs)
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch; clearing first keeps a reload from duplicating nodes.
    ''' </summary>
    Private Sub Load_TreeGroup()
        treeGroupsTables.Nodes.Clear()
        Dim Dt As DataTable
        Dim AllNodes As TreeNode
        If InterfaceLanguage = InterfaceArabic Then
            AllNodes = New TreeNode("مجموعات الطاولات ")
        Else
            AllNodes = New TreeNode(" Groups Tables")
        End If
        ' The root's Tag of 0 is what the Update and Delete handlers reject with their "Tag > 0"
        ' test, so only a group node can be edited or deleted.
        AllNodes.Tag = 0
        Dt = clsBilliardsTables.Select_Group

        ' With no stored groups the root is never added, so the tree stays empty.
        If Dt.Rows.Count > 0 Then
            For I As Integer = 0 To Dt.Rows.Count - 1
                Dim ChildNew As TreeNode

                ChildNew = New TreeNode(Dt.Rows(I)("GroupName").ToString)
                ' The child Tag is the id as a string; later comparisons with 0 and the lookup in
                ' FillData convert it back to a number.
                ChildNew.Tag = Dt.Rows(I)("R_RoomID").ToString()
                AllNodes.Nodes.Add(ChildNew)

            Next
            treeGroupsTables.Nodes.Add(AllNodes)
            AllNodes.ForeColor = Color.Red
        End If
    End Sub


    ''' <summary>
    ''' Opr is set before EnableButtons because that method reads it. Fields are cleared before
    ''' GetMaxGroupNo, so the proposed number is not wiped.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Opr = "ADD"
        EnableControls()
        EnableButtons()
        ClearComponetns()
        txtTableNameGroup.Focus()
        GetMaxGroupNo()
    End Sub

    ''' <summary>
    ''' Edit mode keeps the values FillData loaded for the selected node, so the user edits them in
    ''' place.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click

        If treeGroupsTables.SelectedNode IsNot Nothing AndAlso treeGroupsTables.SelectedNode.Tag > 0 Then
            Opr = "Edit"
            EnableButtons()
            EnableControls()
        Else
            If InterfaceLanguage = InterfaceArabic Then
                Dim frmmsg As New frm_Msg("الرجاء أختيار المجموعة", False, 0)
                frmmsg.ShowDialog()
            Else
                Dim frmmsg As New frm_Msg("Please choose the group", False, 0)
                frmmsg.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletion acts on txtGroupNo, which FillData filled when the node was selected.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click

        If treeGroupsTables.SelectedNode IsNot Nothing AndAlso treeGroupsTables.SelectedNode.Tag > 0 Then
            DeleteRecord()
        Else
            Dim frmmsg As New frm_Msg(ChangeMessages("Pleasechoosethegroup"), False, 0)
            frmmsg.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' In "Refresh" mode neither branch runs, so Save does nothing.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        If Opr = "ADD" Then
            AddNewRecord()
        ElseIf Opr = "Edit" Then
            UpdateRecord()
        End If

    End Sub

    ''' <summary>
    ''' Returns to browse mode and empties the fields. The tree's nodes and selection are left as
    ''' they were.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        Opr = "Refresh"
        EnableButtons()
        treeGroupsTables.Refresh()
        DisableControls()
        ClearComponetns()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The database row is written first and the picture is copied only after a result of 1. On
    ''' failure the method exits before DisableControls, so the form stays in add mode with the
    ''' entered values for another try.
    ''' </summary>
    Private Sub AddNewRecord()
        If Not Validation() Then
            Exit Sub
        End If
        ' Validation has just set ImageName, so the record stores either "" or "<group name>.png".
        Dim Resault As Integer = clsBilliardsTables.AddGroupBilliardTable(txtGroupNo.Text, txtTableNameGroup.Text, txtBarcodeTableGroup.Text, ImageName)
        If Resault = 1 Then
            SaveImage()
            Dim frmmsg As New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0)
            frmmsg.ShowDialog()
        Else
            Dim frmmsg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            frmmsg.ShowDialog()
            Exit Sub
        End If
        DisableControls()
        ClearComponetns()
        Load_TreeGroup()
    End Sub

    ''' <summary>
    ''' Updates the row keyed by txtGroupNo. A result of 1 copies the picture, and 0 keeps the form
    ''' in edit mode. Any other result shows no message and still clears the form and reloads the
    ''' tree.
    ''' </summary>
    Private Sub UpdateRecord()

        If Not Validation() Then
            Exit Sub
        End If

        Dim Resault As Integer = clsBilliardsTables.UpdateGroupBilliard_Table(txtGroupNo.Text, txtTableNameGroup.Text, txtBarcodeTableGroup.Text, ImageName)
        If Resault = 1 Then
            SaveImage()
            Dim frmmsg As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frmmsg.ShowDialog()
        ElseIf Resault = 0 Then
            Dim frmmsg1 As New frm_Msg(ChangeMessages("UpdatenotSuccessfully"), False, 0)
            frmmsg1.ShowDialog()
            Exit Sub
        End If
        ClearComponetns()
        DisableControls()
        Load_TreeGroup()
    End Sub

    ''' <summary>
    ''' A group that still has tables (any row from Check_IfGroupIncludeTable) is refused before the
    ''' user is asked anything.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim _dt As New DataTable
        _dt = clsBilliardsTables.Check_IfGroupIncludeTable(txtGroupNo.Text)
        If _dt.Rows.Count > 0 Then
            Dim frmmsg As New frm_Msg(ChangeMessages("YouCannotdeletethisGroupBecauseitscontainstables"), False, 0)
            frmmsg.ShowDialog()
        Else
            ' Button2 (No) is the default, so pressing Enter in the prompt cancels the delete.
            Dim result As MsgBoxResult = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDeletethistable"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = MsgBoxResult.Yes Then
                Dim Result1 As Integer = 0
                Result1 = clsBilliardsTables.DeleteGroupBilliard(txtGroupNo.Text)
                If Result1 = 1 Then
                    Dim frmmsg As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                    frmmsg.ShowDialog()
                Else
                    Dim frmmsg1 As New frm_Msg(ChangeMessages("DeletenotcompletedSuccessfully"), False, 0)
                    frmmsg1.ShowDialog()
                End If
                ' The tree is rebuilt whether the delete succeeded or failed. Answering No leaves
                ' everything unchanged.
                Load_TreeGroup()
                ClearComponetns()
                DisableControls()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Browse mode offers New, Update and Delete. Add and edit modes offer Save, Refresh and the
    ''' barcode search instead. Exit stays enabled in all three, and any other Opr value leaves the
    ''' buttons as they are.
    ''' </summary>
    Private Sub EnableButtons()
        Select Case Opr
            Case "Refresh"
                btn_StripNew.Enabled = True
                btn_StripUpdate.Enabled = True
                btn_StripDelete.Enabled = True
                btn_StripExit.Enabled = True
                btn_StripSave.Enabled = False
                btn_StripRefresh.Enabled = False
                btn_StripSearch.Enabled = False

            Case "ADD"
                btn_StripNew.Enabled = False
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
                btn_StripExit.Enabled = True
                btn_StripSave.Enabled = True
                btn_StripRefresh.Enabled = True
                btn_StripSearch.Enabled = True

            Case "Edit"
                btn_StripNew.Enabled = False
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
                btn_StripExit.Enabled = True
                btn_StripSave.Enabled = True
                btn_StripRefresh.Enabled = True
                btn_StripSearch.Enabled = True


        End Select
    End Sub

    Private Sub DisableButtons()

        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = True
        btn_StripRefresh.Enabled = True

    End Sub

    ''' <summary>
    ''' Walks three levels (the form, its group boxes and group boxes nested in them). At the top
    ''' level only text boxes are switched off.
    ''' </summary>
    Public Sub DisableControls()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                ctrl.Enabled = False
            ElseIf TypeOf ctrl Is System.Windows.Forms.GroupBox Then
                For Each grpCtrl As Control In ctrl.Controls
                    If TypeOf grpCtrl Is System.Windows.Forms.TextBox Then
                        grpCtrl.Enabled = False
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.ComboBox Then
                        CType(grpCtrl, System.Windows.Forms.ComboBox).Enabled = False
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.DateTimePicker Then
                        CType(grpCtrl, System.Windows.Forms.DateTimePicker).Enabled = False
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.Button Then
                        If grpCtrl.Tag = 1 Then
                            CType(grpCtrl, System.Windows.Forms.Button).Enabled = False
                        Else
                            CType(grpCtrl, System.Windows.Forms.Button).Enabled = False
                        End If
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.GroupBox Then
                        For Each gpCtrl As Control In grpCtrl.Controls
                            If TypeOf gpCtrl Is System.Windows.Forms.TextBox Then
                                gpCtrl.Enabled = False
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.ComboBox Then
                                CType(gpCtrl, System.Windows.Forms.ComboBox).Enabled = False
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.DateTimePicker Then
                                CType(gpCtrl, System.Windows.Forms.DateTimePicker).Enabled = False
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.CheckBox Then
                                gpCtrl.Enabled = False
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.Button Then
                                ' At the innermost level only buttons tagged 1 are switched off;
                                ' others there are switched on.
                                If gpCtrl.Tag = 1 Then
                                    CType(gpCtrl, System.Windows.Forms.Button).Enabled = False
                                Else
                                    CType(gpCtrl, System.Windows.Forms.Button).Enabled = True
                                End If
                            End If
                        Next
                    End If
                Next

            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors DisableControls over the same three levels, and also handles combo boxes, pickers
    ''' and buttons placed directly on the form.
    ''' </summary>
    Public Sub EnableControls()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                ctrl.Enabled = True
            ElseIf TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                DirectCast(ctrl, System.Windows.Forms.ComboBox).Enabled = True
            ElseIf TypeOf ctrl Is System.Windows.Forms.DateTimePicker Then
                DirectCast(ctrl, System.Windows.Forms.DateTimePicker).Enabled = True
            ElseIf TypeOf ctrl Is System.Windows.Forms.Button Then
                If ctrl.Tag = 1 Then
                    CType(ctrl, System.Windows.Forms.Button).Enabled = True
                Else
                    CType(ctrl, System.Windows.Forms.Button).Enabled = True
                End If
            ElseIf TypeOf ctrl Is System.Windows.Forms.GroupBox Then
                For Each grpCtrl As Control In ctrl.Controls
                    If TypeOf grpCtrl Is System.Windows.Forms.TextBox Then
                        grpCtrl.Enabled = True
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.ComboBox Then
                        DirectCast(grpCtrl, System.Windows.Forms.ComboBox).Enabled = True
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.DateTimePicker Then
                        DirectCast(grpCtrl, System.Windows.Forms.DateTimePicker).Enabled = True
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.Button Then
                        If grpCtrl.Tag = 1 Then
                            CType(grpCtrl, System.Windows.Forms.Button).Enabled = True
                        Else
                            CType(grpCtrl, System.Windows.Forms.Button).Enabled = True
                        End If
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.GroupBox Then
                        For Each gpCtrl As Control In grpCtrl.Controls
                            If TypeOf gpCtrl Is System.Windows.Forms.TextBox Then
                                ' Text boxes two group boxes deep are enabled only when tagged
                                ' "1"; untagged ones there keep their current state.
                                If (gpCtrl.Tag = "1") Then
                                    gpCtrl.Enabled = True
                                End If

                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.ComboBox Then
                                DirectCast(gpCtrl, System.Windows.Forms.ComboBox).Enabled = True
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.DateTimePicker Then
                                DirectCast(gpCtrl, System.Windows.Forms.DateTimePicker).Enabled = True
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.CheckBox Then
                                gpCtrl.Enabled = True
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.Button Then
                                If gpCtrl.Tag = 1 Then
                                    CType(gpCtrl, System.Windows.Forms.Button).Enabled = True
                                Else
                                    CType(gpCtrl, System.Windows.Forms.Button).Enabled = True
                                End If

                            End If
                        Next
                    End If
                Next

            End If
        Next
    End Sub

    ''' <summary>
    ''' An empty name or barcode fails with no message; only a non-numeric barcode is reported. On
    ''' success it also sets ImageName, which Add, Update and SaveImage depend on.
    ''' </summary>
    Private Function Validation() As Boolean
        If txtTableNameGroup.Text = "" Then
            Return False
        ElseIf txtBarcodeTableGroup.Text = "" Then
            Return False
        ElseIf Not IsNumeric(txtBarcodeTableGroup.Text) Then
            MsgBox("PleaseEnterNumbersOnlyforBarcodeTable", MsgBoxStyle.Information, "Group Information")
            Return False
        Else
            If PictureBox1.Image Is Nothing Then
                ImageName = ""
            Else
                ' For example, the name "Pool" with a loaded picture gives "Pool.png", the same
                ' name SaveImage copies to.
                ImageName = txtTableNameGroup.Text & ".png"
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Resets inputs at the same three levels used by EnableControls. Labels are cleared only when
    ''' tagged 1, so fixed captions keep their text.
    ''' </summary>
    Private Sub ClearComponetns()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                ctrl.Text = ""
            ElseIf TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                DirectCast(ctrl, System.Windows.Forms.ComboBox).SelectedIndex = -1
            ElseIf TypeOf ctrl Is System.Windows.Forms.DateTimePicker Then
                DirectCast(ctrl, System.Windows.Forms.DateTimePicker).Value = DateTime.Now
            ElseIf TypeOf ctrl Is System.Windows.Forms.Label Then
                If ctrl.Tag = 1 Then
                    ctrl.Text = ""
                End If
            ElseIf TypeOf ctrl Is System.Windows.Forms.GroupBox Then
                For Each grpCtrl As Control In ctrl.Controls
                    If TypeOf grpCtrl Is System.Windows.Forms.TextBox Then
                        grpCtrl.Text = ""
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.ComboBox Then
                        DirectCast(grpCtrl, System.Windows.Forms.ComboBox).SelectedIndex = -1
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.DateTimePicker Then
                        DirectCast(grpCtrl, System.Windows.Forms.DateTimePicker).Value = DateTime.Now
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.Label Then
                        If grpCtrl.Tag = "1" Then
                            grpCtrl.Text = ""
                        End If
                    ElseIf TypeOf grpCtrl Is System.Windows.Forms.GroupBox Then
                        For Each gpCtrl As Control In grpCtrl.Controls
                            If TypeOf gpCtrl Is System.Windows.Forms.TextBox Then
                                gpCtrl.Text = ""
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.ComboBox Then
                                DirectCast(gpCtrl, System.Windows.Forms.ComboBox).SelectedIndex = -1
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.DateTimePicker Then
                                DirectCast(gpCtrl, System.Windows.Forms.DateTimePicker).Value = DateTime.Now
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.PictureBox Then
                                ' Any picture box found two group boxes deep clears PictureBox1,
                                ' which Validation then reads as "no picture".
                                PictureBox1.Image = Nothing
                            ElseIf TypeOf gpCtrl Is System.Windows.Forms.Label Then
                                If gpCtrl.Tag = "1" Then
                                    gpCtrl.Text = ""
                                End If
                            End If
                        Next
                    End If
                Next

            End If
        Next
    End Sub

    Private Sub btnOpenImage_Click(sender As Object, e As EventArgs) Handles Btn_OpenImg.Click
        SetImageForPB(PictureBox1)
    End Sub

    ''' <summary>
    ''' If the file cannot be read as an image, both Image and ImageLocation are cleared. Validation
    ''' then sets ImageName to "" and SaveImage copies nothing.
    ''' </summary>
    Public Sub SetImageForPB(ByRef oPictureBox As PictureBox)
        OpenFileDialog1.Filter = "Image Files(*.BMP;*.JPG;*.PNG)|*.BMP;*.JPG;*.PNG|All files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 4
        OpenFileDialog1.RestoreDirectory = True
        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
            Try
                ' The stream is kept in the fs field and is not closed here.
                fs = New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                oPictureBox.Image = Image.FromStream(fs)
                ' ImageLocation records the source path that SaveImage later copies from.
                oPictureBox.ImageLocation = OpenFileDialog1.FileName
            Catch ex As Exception
                oPictureBox.ImageLocation = Nothing
                oPictureBox.Image = Nothing
            End Try
        End If
    End Sub

    Private Sub SaveImage()
        ' A group saved without a picture has none to copy.
        If ImageName = "" Then Exit Sub
        SavingImage(PictureBox1.ImageLocation, mypath.FullName & "\Images\" + txtTableNameGroup.Text + ".png")
    End Sub

    ''' <summary>
    ''' The Images folder is created on first use and the file is then copied outside any Try, so a
    ''' failed first copy throws to the caller. The destination is overwritten if it exists.
    ''' </summary>
    Private Sub SavingImage(ByVal SourcePath As String, ByVal DistenationPath As String)
        Dim ImagPath As String = ""
        ImagPath = mypath.FullName & "\Images\"
        Dim dir As DirectoryInfo = New DirectoryInfo(ImagPath)
        If Not dir.Exists Then
            dir.Create()
            System.IO.File.Copy(SourcePath, DistenationPath, True)
        Else
            Try
                ' The copy overwrites an older picture of the group. When it throws, the Copy
                ' below is tried once more.
                System.IO.File.Copy(SourcePath, DistenationPath, True)

            Catch ex As Exception
                Try
                    System.IO.File.Copy(SourcePath, DistenationPath, True)
                Catch ex1 As Exception
                End Try
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Runs VisibleBtn with this form and its MDI parent once the form has closed.
    ''' </summary>
    Private Sub frmAddBilliardsTables_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        VisibleBtn(Me, MdiParent)
    End Sub
    ''' <summary>
    ''' Turns Enter into Tab, so Enter moves the focus to the next field when the form receives the
    ''' key.
    ''' </summary>
    Private Sub frmAddBilliardsTables_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Return Then
            SendKeys.Send("{TAB}")

        End If

    End Sub

    ''' <summary>
    ''' Opens in browse mode with inputs locked. When bSysIsAutoRepair is set, the form keeps its X
    ''' position and moves to the top of the screen. ChangeLanguage runs last, after the tree and
    ''' buttons are set up.
    ''' </summary>
    Private Sub frmAddBilliardsTables_Load(sender As Object, e As EventArgs) Handles Me.Load
        Opr = "Refresh"
        Load_TreeGroup()
        EnableButtons()
        DisableControls()
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        ChangeLanguage(Me)

    End Sub

    ''' <summary>
    ''' Expects a selected node, which AfterSelect guarantees. If the lookup returns no row, the
    ''' fields keep their previous contents.
    ''' </summary>
    Private Sub FillData()
        Dim _dt As DataTable
        _dt = clsBilliardsTables.Select_GroupByID(treeGroupsTables.SelectedNode.Tag)
        If _dt.Rows.Count > 0 Then
            txtGroupNo.Text = _dt.Rows(0)("R_RoomID").ToString
            txtTableNameGroup.Text = _dt.Rows(0)("GroupName").ToString
            txtBarcodeTableGroup.Text = _dt.Rows(0)("GroupBarcode").ToString
            ' The stored picture name replaces any name left from an earlier edit, so a later Save
            ' without a new picture still passes through Validation, which recomputes it.
            ImageName = _dt.Rows(0)("R_ImageTable").ToString
            FillImage()

        End If
    End Sub
    ''' <summary>
    ''' An empty or missing ImageName makes the open fail, and the catch simply shows no picture.
    ''' For example, "" resolves to the Images folder itself, which cannot be opened as a file.
    ''' ImageLocation keeps its previous value in that case.
    ''' </summary>
    Private Sub FillImage()
        Try
            fs = New FileStream(mypath.FullName & "\Images\" & ImageName, FileMode.Open, FileAccess.Read)
            PictureBox1.Image = Image.FromStream(fs)
            PictureBox1.ImageLocation = mypath.FullName & "\Images\" & ImageName
            fs.Close()
        Catch ex As Exception
            PictureBox1.Image = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Loading a node also drops any add or edit in progress back to browse mode, discarding
    ''' unsaved input.
    ''' </summary>
    Private Sub treeGroupsTables_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeGroupsTables.AfterSelect
        FillData()
        Opr = "Refresh"
        EnableButtons()
        DisableControls()
    End Sub

    Private Sub GetMaxGroupNo()
        Dim _dt As DataTable
        _dt = clsBilliardsTables.SelectMax_GroupID()
        If _dt.Rows.Count > 0 AndAlso Not IsDBNull(_dt.Rows(0)("MaxRoomID")) Then
            ' The next number is the highest stored id plus one; for example, a maximum of 7 gives
            ' 8. With no group yet (MAX gives NULL), numbering starts at 1.
            txtGroupNo.Text = _dt.Rows(0)("MaxRoomID") + 1
        Else
            txtGroupNo.Text = 1
        End If
    End Sub

    Private Sub txtTableNameGroup_GotFocus(sender As Object, e As EventArgs) Handles txtTableNameGroup.GotFocus
        ' The second installed input language, as the offers card takes it, only when there is one:
        ' the index out of range, thrown while New puts the focus here, left the card's boxes uncleared.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
    End Sub

    ''' <summary>
    ''' Search is enabled only in add or edit mode. The barcode is taken only when the dialog
    ''' reports isDoneAndSave, so cancelling leaves the field unchanged.
    ''' </summary>
    Private Sub btnItemSearchButton_Click(sender As Object, e As EventArgs) Handles btn_StripSearch.Click

        Dim SearchAboutItem As New frm_SearchAboutItemByPartOfName("", False, 1)
        SearchAboutItem.ShowDialog()

        If SearchAboutItem.isDoneAndSave Then
            txtBarcodeTableGroup.Text = SearchAboutItem.sBarcode
        End If

    End Sub

End Class
