' Maintains billiard table records: adding one or several numbered tables, editing or deleting
' one, and attaching an image to each. The mode string Opr ("View", "ADD" or "Edit") comes from
' the constructor or the toolbar buttons; it decides which buttons and fields are usable, and Save
' sends the work to AddNewRecord or UpdateRecord. Records are read and written through
' clsBilliardsTables calls. In Add mode, picking a group copies that group's name, barcode and
' image into the fields and proposes the next free table number. After a successful save, the
' chosen image is copied into an Images folder under the parent of the working directory, and the
' shared HaveChanged flag is raised.
Imports System.IO
Imports POSBuissnes
Public Class Frm_AddBilliardsTables
    ''' <summary>
    ''' Saves the mode and table ID for the Load handler. FillData runs on Load in every mode, so
    ''' TableID chooses which record fills the fields, and DeleteRecord acts only when it is above
    ''' 0.
    ''' </summary>
    Sub New(ByVal FormStatus As String, Optional TableID As Integer = 0)

        ' This call is required by the designer.
        ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Opr = FormStatus
        TablID = TableID

    End Sub
    Private Sub txtUnitADesc_GotFocus(sender As Object, e As EventArgs)
        ' Switches to the second installed input language, so at least two must be installed or
        ' the index is out of range. The handler next to this one uses the first.
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
    End Sub

    Private Sub txtUnitEDesc_GotFocus(sender As Object, e As EventArgs)
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub

    ''' <summary>
    ''' The order matters. Clearing sets every combo box to its first item before the group defaults
    ''' are read. FillGroupTable then overwrites the name, barcode and image and computes the number
    ''' again. OnLoad finally checks CB_ByMaxTableGroup, which runs GetMaxTableNoByGroup once more
    ''' if the box was unchecked.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Opr = "ADD"
        EnableControls()
        EnableButtons()
        ClearComponetns()
        GetMaxTableNoByGroup()
        FillGroupTable()
        OnLoad()
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        ' Edit keeps the fields and TablID that are already loaded, so the record shown is the one
        ' UpdateRecord will overwrite.
        Opr = "Edit"
        EnableControls()
        EnableButtons()
        OnLoad()

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        ' In View mode neither branch matches, so Save does nothing.
        If Opr = "ADD" Then
            AddNewRecord()
        ElseIf Opr = "Edit" Then
            UpdateRecord()
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        ' Discards the input and returns to View, but leaves TablID as it was, so Delete still
        ' targets the last loaded table.
        DisableControls()
        ClearComponetns()
        Opr = "View"
        EnableButtons()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Inserts Val(txtRepeatTable) tables with consecutive numbers, all with the same name, barcode
    ''' and image file name. For example, number 5 with a repeat of 3 gives tables 5, 6 and 7. A
    ''' repeat of "2.6" runs the loop for i = 1 and 2, so it makes two tables.
    ''' </summary>
    Private Sub AddNewRecord()
        If Validation() = False Then Exit Sub
        Dim Result As Integer
        Dim TableNumber As Integer = Val(txtTableNo.Text)
        Dim RepateTableCount As Double = Val(txtRepeatTable.Text)
        Dim i As Double
        For i = 1 To RepateTableCount
            ' Result is overwritten on each pass, so the message below reflects only the last
            ' insert. A repeat that evaluates to 0, such as "abc", skips the loop, leaves Result
            ' at 0 and shows the failure message.
            Result = clsBilliardsTables.AddBilliardsTables(TableNumber, txtTableName.Text, txtBarcodeTable.Text, txtTableName.Text + ".png", True, False, cmbGroupNo.SelectedValue, CB_IsPreHour.Checked, CB_IsConnectLight.Checked, txtCodeOpenLight.Text, txtCloseCodeLight.Text)
            TableNumber = TableNumber + 1
        Next

        ' A Result other than 1 or 0 shows no message and falls through to the reset below.
        If Result = 1 Then
            SaveImage()
            HaveChanged = True
            Dim MyMessages As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            MyMessages.ShowDialog()
        ElseIf Result = 0 Then
            Dim MyMessages As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            MyMessages.ShowDialog()
            Exit Sub
        End If
        DisableControls()
        ClearComponetns()
        Opr = "View"
        TablID = 0
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Unlike AddNewRecord, this method resets the form and returns to View after a failure as well
    ''' as after success.
    ''' </summary>
    Private Sub UpdateRecord()
        If Validation() = False Then Exit Sub
        Dim Result As Integer
        Result = clsBilliardsTables.UpdateBilliardsTables(TablID, txtTableNo.Text, txtTableName.Text, txtBarcodeTable.Text, txtTableName.Text + ".png", True, False, cmbGroupNo.SelectedValue, CB_IsPreHour.Checked, CB_IsConnectLight.Checked, txtCodeOpenLight.Text, txtCloseCodeLight.Text)
        If Result = 1 Then
            SaveImage()
            HaveChanged = True
            Dim MyMessages As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            MyMessages.ShowDialog()
        Else
            Dim MyMessages As New frm_Msg(ChangeMessages("UpdateIsNotSuccess"), False, 0)
            MyMessages.ShowDialog()
        End If
        ClearComponetns()
        DisableControls()
        Opr = "View"
        TablID = 0
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Works only when a record is loaded (TablID &gt; 0). Any row returned by the in-use check
    ''' blocks the delete before the user is asked to confirm.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim dt As New DataTable
        If TablID > 0 Then
            dt = clsBilliardsTables.Check_TableIfUsedByID(TablID)
            If dt.Rows.Count > 0 Then
                Dim MyMessages As New frm_Msg(ChangeMessages("CanNotDeleteThisTableBecauseBusy"), False, 0)
                MyMessages.ShowDialog()
            Else
                Dim msgres As MsgBoxResult

                ' Button2 makes No the default answer. MessageBox returns a DialogResult, and its
                ' Yes value is the same number as MsgBoxResult.Yes, so the comparison below holds.
                msgres = MessageBox.Show(ChangeMessages("AreYouSureToDeleteThisTable"), ChangeMessages("Delete"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If msgres = MsgBoxResult.Yes Then
                    Dim Result As Integer = 0
                    Result = clsBilliardsTables.DeleteOneTableBilliard(TablID)
                    ' After a successful delete, Opr stays as it was, and the buttons are not
                    ' refreshed.
                    If Result = 1 Then
                        HaveChanged = True
                        Dim MyMessages As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                        MyMessages.ShowDialog()
                        ClearComponetns()
                        DisableControls()
                        TablID = 0
                    Else
                        Dim MyMessages As New frm_Msg(ChangeMessages("DeleteNotCompletedSuccessfully"), False, 0)
                        MyMessages.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' View allows New, Update and Delete. ADD and Edit allow Save, Refresh and Search. Edit also
    ''' keeps New enabled, so the user can switch straight into Add.
    ''' </summary>
    Private Sub EnableButtons()
        Select Case Opr
            Case "View"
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
                btn_StripNew.Enabled = True
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
                btn_StripExit.Enabled = True
                btn_StripSave.Enabled = True
                btn_StripRefresh.Enabled = True
                btn_StripSearch.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Only the View case changes anything; the ADD and Edit cases are empty.
    ''' </summary>
    Private Sub DisableButtons()
        Select Case Opr
            Case "View"
                btn_StripNew.Enabled = False
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
                btn_StripExit.Enabled = False
                btn_StripSave.Enabled = True
            Case "ADD"
            Case "Edit"
        End Select
    End Sub
    ''' <summary>
    ''' Walks three levels of controls: the form itself, its group boxes, and group boxes nested
    ''' inside them. At the top level only text boxes are disabled, and check boxes are handled only
    ''' at the third level.
    ''' </summary>
    Public Sub DisableControls()
        Dim ctr As Control
        For Each ctr In Me.Controls
            If TypeOf ctr Is TextBox Then
                ctr.Enabled = False
            ElseIf TypeOf ctr Is GroupBox Then
                For Each oControl As Control In ctr.Controls

                    If TypeOf oControl Is TextBox Then
                        oControl.Enabled = False
                    ElseIf TypeOf oControl Is ComboBox Then
                        CType(oControl, ComboBox).Enabled = False
                    ElseIf TypeOf oControl Is DateTimePicker Then
                        CType(oControl, DateTimePicker).Enabled = False
                    ElseIf TypeOf oControl Is Button Then
                        If oControl.Tag = 1 Then
                            CType(oControl, Button).Enabled = False
                        Else
                            CType(oControl, Button).Enabled = False
                        End If

                    ElseIf TypeOf oControl Is GroupBox Then
                        For Each oControl1 As Control In oControl.Controls

                            If TypeOf oControl1 Is TextBox Then
                                oControl1.Enabled = False
                            ElseIf TypeOf oControl1 Is ComboBox Then
                                CType(oControl1, ComboBox).Enabled = False
                            ElseIf TypeOf oControl1 Is DateTimePicker Then
                                CType(oControl1, DateTimePicker).Enabled = False
                            ElseIf TypeOf oControl1 Is CheckBox Then
                                oControl1.Enabled = False
                            ElseIf TypeOf oControl1 Is Button Then
                                ' In a nested group box, a button stays enabled unless its Tag
                                ' equals 1, so buttons such as the image picker remain usable in
                                ' View mode.
                                If oControl1.Tag = 1 Then
                                    CType(oControl1, Button).Enabled = False
                                Else
                                    CType(oControl1, Button).Enabled = True
                                End If

                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors DisableControls and enables everything it reaches. It also handles top-level combo
    ''' boxes, date pickers and buttons, which DisableControls leaves alone.
    ''' </summary>
    Public Sub EnableControls()
        Dim ctr As Control
        For Each ctr In Me.Controls
            If TypeOf ctr Is TextBox Then
                ctr.Enabled = True
            ElseIf TypeOf ctr Is ComboBox Then
                CType(ctr, ComboBox).Enabled = True
            ElseIf TypeOf ctr Is DateTimePicker Then
                CType(ctr, DateTimePicker).Enabled = True
            ElseIf TypeOf ctr Is Button Then
                If ctr.Tag = 1 Then
                    CType(ctr, Button).Enabled = True
                Else
                    CType(ctr, Button).Enabled = True
                End If
            ElseIf TypeOf ctr Is GroupBox Then
                For Each oControl As Control In ctr.Controls
                    If TypeOf oControl Is TextBox Then
                        oControl.Enabled = True
                    ElseIf TypeOf oControl Is ComboBox Then
                        CType(oControl, ComboBox).Enabled = True
                    ElseIf TypeOf oControl Is DateTimePicker Then
                        CType(oControl, DateTimePicker).Enabled = True
                    ElseIf TypeOf oControl Is Button Then
                        If oControl.Tag = 1 Then
                            CType(oControl, Button).Enabled = True
                        Else
                            CType(oControl, Button).Enabled = True
                        End If
                    ElseIf TypeOf oControl Is GroupBox Then
                        For Each oControl1 As Control In oControl.Controls
                            If TypeOf oControl1 Is TextBox Then
                                oControl1.Enabled = True
                            ElseIf TypeOf oControl1 Is ComboBox Then
                                CType(oControl1, ComboBox).Enabled = True
                            ElseIf TypeOf oControl1 Is DateTimePicker Then
                                CType(oControl1, DateTimePicker).Enabled = True
                            ElseIf TypeOf oControl1 Is CheckBox Then
                                oControl1.Enabled = True
                            ElseIf TypeOf oControl1 Is Button Then
                                If oControl1.Tag = 1 Then
                                    CType(oControl1, Button).Enabled = True
                                Else
                                    CType(oControl1, Button).Enabled = True
                                End If

                            End If
                        Next
                    End If
                Next
            End If

        Next
    End Sub

    ''' <summary>
    ''' Checks the fields in order and stops at the first empty one with a message. The repeat count
    ''' is required only in ADD mode. Only empty text is rejected, so spaces or non-numeric text
    ''' pass.
    ''' </summary>
    Private Function Validation() As Boolean
        If txtRepeatTable.Text = "" And Opr = "ADD" Then
            Validation = False
            MsgBox(ChangeMessages("InsertHowManyTableWantAdd"), MsgBoxStyle.Information, ChangeMessages("AddTableInformation"))
            Exit Function
        ElseIf txtTableName.Text = "" Then
            Validation = False
            MsgBox(ChangeMessages("PleaseInsertTableName"), MsgBoxStyle.Information, ChangeMessages("AddTableInformation"))
            Exit Function
        ElseIf txtBarcodeTable.Text = "" Then
            Validation = False
            MsgBox(ChangeMessages("PleaseInsertBarcodeTable"), MsgBoxStyle.Information, ChangeMessages("AddTableInformation"))
            Exit Function
        Else : Validation = True
        End If
    End Function
    ''' <summary>
    ''' Resets inputs over the same three levels. Every combo box it reaches must hold at least one
    ''' item, because setting SelectedIndex to 0 on an empty list throws.
    ''' </summary>
    Private Sub ClearComponetns()
        Dim ctr As Control
        For Each ctr In Me.Controls
            If TypeOf ctr Is TextBox Then
                ctr.Text = ""
            ElseIf TypeOf ctr Is ComboBox Then
                CType(ctr, ComboBox).SelectedIndex = 0
            ElseIf TypeOf ctr Is DateTimePicker Then
                CType(ctr, DateTimePicker).Value = Date.Now
            ElseIf TypeOf ctr Is Label Then
                ' Only labels whose Tag is 1 are cleared, so static caption labels keep their
                ' text. Top-level labels compare Tag with the number 1, nested ones with the
                ' string "1".
                If ctr.Tag = 1 Then
                    CType(ctr, Label).Text = ""
                End If
            ElseIf TypeOf ctr Is GroupBox Then
                For Each oControl As Control In ctr.Controls
                    If TypeOf oControl Is TextBox Then
                        oControl.Text = ""
                    ElseIf TypeOf oControl Is ComboBox Then
                        CType(oControl, ComboBox).SelectedIndex = 0
                    ElseIf TypeOf oControl Is DateTimePicker Then
                        CType(oControl, DateTimePicker).Value = Date.Now
                    ElseIf TypeOf oControl Is Label Then
                        If oControl.Tag = "1" Then
                            CType(oControl, Label).Text = ""
                        End If
                    ElseIf TypeOf oControl Is GroupBox Then
                        For Each oControl1 As Control In oControl.Controls
                            If TypeOf oControl1 Is TextBox Then
                                oControl1.Text = ""
                            ElseIf TypeOf oControl1 Is ComboBox Then
                                CType(oControl1, ComboBox).SelectedIndex = 0
                            ElseIf TypeOf oControl1 Is DateTimePicker Then
                                CType(oControl1, DateTimePicker).Value = Date.Now
                            ElseIf TypeOf oControl1 Is PictureBox Then
                                ' Any picture box at the third level clears PictureBox1, whichever
                                ' picture box was found.
                                Me.PictureBox1.Image = Nothing
                            ElseIf TypeOf oControl1 Is Label Then
                                If oControl1.Tag = "1" Then
                                    CType(oControl1, Label).Text = ""
                                End If
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub btnOpenImage_Click(sender As Object, e As EventArgs) Handles btnOpenImage.Click
        SetImageForPB(PictureBox1)
    End Sub

    ''' <summary>
    ''' Reads the chosen file through a FileStream instead of by path, then closes the stream.
    ''' ImageLocation records the source path, and SaveImage later copies from it.
    ''' </summary>
    Public Sub SetImageForPB(ByRef oPictureBox As PictureBox)
        OpenFileDialog1.Filter = "Image Files(*.BMP;*.JPG;*.PNG)|*.BMP;*.JPG;*.PNG|All files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 4
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                fs = New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                oPictureBox.Image = Image.FromStream(fs)
                oPictureBox.ImageLocation = OpenFileDialog1.FileName
                fs.Close()

            Catch ex As Exception
                ' A file that cannot be read as an image clears both Image and ImageLocation, so a
                ' later SaveImage gets no source path and its copy fails silently.
                If fs IsNot Nothing Then fs.Close()
                oPictureBox.ImageLocation = Nothing
                oPictureBox.Image = Nothing
            End Try

        End If
    End Sub
    Private Sub SaveImage()
        ' The destination name is the table name plus ".png", the same name AddNewRecord and
        ' UpdateRecord store in the record, so FillImage can find it later.
        SavingImage(Me.PictureBox1.ImageLocation, mypath.FullName & "\Images\" & txtTableName.Text + ".png")
    End Sub

    ''' <summary>
    ''' Builds the Images folder path from the same base as the destination and creates the folder
    ''' if it is missing before copying.
    ''' </summary>
    Private Sub SavingImage(ByVal SourcePath As String, ByVal DistenationPath As String)
        Dim Path As String = ""
        Path = mypath.FullName & "\Images\"
        Dim oIMgDir As DirectoryInfo = New DirectoryInfo(Path)
        ' When the folder is first created, a failed copy, such as a missing source path, is
        ' ignored.
        If Not oIMgDir.Exists Then
            oIMgDir.Create()
            Try
                File.Copy(SourcePath, DistenationPath, True)
            Catch : End Try
        Else
            Try
                ' The copy overwrites an existing image. If it throws, the copy below is tried
                ' once more.
                File.Copy(SourcePath, DistenationPath, True)
            Catch ex As Exception
                Try
                    File.Copy(SourcePath, DistenationPath, True)
                Catch : End Try
            End Try
        End If
    End Sub
    Private Sub Frm_AddBilliardsTables_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' VisibleBtn runs in both FormClosing and FormClosed, so it is called twice on each close.
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub Frm_AddBilliardsTables_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub Frm_AddBilliardsTables_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter acts as Tab, moving focus to the next control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' FillData runs in every mode, before the mode-specific steps. In ADD mode the group defaults
    ''' then overwrite what it loaded, and Edit calls FillData a second time after enabling the
    ''' controls. ChangeLanguage runs last, after all texts are set.
    ''' </summary>
    Private Sub Frm_AddBilliardsTables_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        fillComboGroup()
        FillData()
        Select Case Opr
            Case "View"
                DisableControls()
                EnableButtons()
            Case "ADD"
                EnableControls()
                EnableButtons()
                fillComboGroup()
                GetMaxTableNoByGroup()
                FillGroupTable()
                OnLoad()
            Case "Edit"
                EnableControls()
                EnableButtons()
                FillData()
                OnLoad()
        End Select
        ChangeLanguage(Me)

    End Sub
    ''' <summary>
    ''' When no row matches TablID, the fields keep their current values. Otherwise every field is
    ''' filled from the first row, and the stored image name is loaded through FillImage.
    ''' </summary>
    Private Sub FillData()
        Dim dt As DataTable = clsBilliardsTables.Select_TableByID(TablID)
        If dt.Rows.Count > 0 Then
            txtTableNo.Text = dt.Rows(0).Item("R_TableNumber").ToString
            txtTableName.Text = dt.Rows(0).Item("R_Name").ToString
            txtBarcodeTable.Text = dt.Rows(0).Item("R_TableBarcode").ToString
            CB_IsPreHour.Checked = dt.Rows(0).Item("R_IsPerHour")
            ' SelectedValue is matched against the combo's ValueMember (R_RoomID), which
            ' fillComboGroup binds.
            cmbGroupNo.SelectedValue = Val(dt.Rows(0).Item("R_RoomID"))
            CB_IsConnectLight.Checked = dt.Rows(0).Item("R_IsConnectedToPort")
            txtCodeOpenLight.Text = dt.Rows(0).Item("R_CodeOpenTable").ToString
            txtCloseCodeLight.Text = dt.Rows(0).Item("R_CodeCloseTable").ToString
            ImageName = dt.Rows(0).Item("R_ImagePath").ToString
            FillImage()
        End If
    End Sub
    ''' <summary>
    ''' R_RoomID serves as both the display text and the value, so the list shows group numbers.
    ''' With no rows, the previous DataSource is kept.
    ''' </summary>
    Private Sub fillComboGroup()
        Dim DT As DataTable = clsBilliardsTables.Select_Group()
        If DT.Rows.Count > 0 Then
            cmbGroupNo.DataSource = DT
            cmbGroupNo.DisplayMember = "R_RoomID"
            cmbGroupNo.ValueMember = "R_RoomID"
        End If
    End Sub
    ''' <summary>
    ''' Looks for ImageName inside the Images folder. If the file is missing or cannot be read, only
    ''' Image is cleared, and ImageLocation keeps whatever it held before.
    ''' </summary>
    Private Sub FillImage()
        Try
            fs = New FileStream(mypath.FullName & "\Images\" & ImageName, FileMode.Open, FileAccess.Read)
            Me.PictureBox1.Image = Image.FromStream(fs)
            Me.PictureBox1.ImageLocation = mypath.FullName & "\Images\" & ImageName
            fs.Close()

        Catch ex As Exception
            If fs IsNot Nothing Then fs.Close()
            Me.PictureBox1.Image = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Proposes the next table number as the current maximum plus 1, counted within the selected
    ''' group when CB_ByMaxTableGroup is checked and across all tables otherwise. For example, a
    ''' maximum of 12 gives 13.
    ''' </summary>
    Private Sub GetMaxTableNoByGroup()
        Dim stm As String
        Dim DT As DataTable
        If CB_ByMaxTableGroup.Checked = True Then
            ' Appending "" lets an empty SelectedValue pass to Val, which makes it 0.
            stm = "SELECT Max(CAST(R_TableNumber As Int)) As MaxTableNo FROM TableReservation where R_RoomID =" & Val(cmbGroupNo.SelectedValue & "")
            DT = clsBilliardsTables.SelectStatement(stm)
            ' When no rows match, Max returns NULL. ToString of that is "", Val turns it into 0,
            ' and the proposed number becomes 1.
            txtTableNo.Text = Val(DT.Rows(0).Item("MaxTableNo").ToString) + 1
            DT.Dispose()
        Else
            stm = "SELECT Max(CAST(R_TableNumber As Int)) As MaxTableNo FROM TableReservation "
            DT = clsBilliardsTables.SelectStatement(stm)
            txtTableNo.Text = Val(DT.Rows(0).Item("MaxTableNo").ToString) + 1
            DT.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Checking or unchecking the box recomputes the proposed number at once.
    ''' </summary>
    Private Sub chBoxByMaxTableGroup_CheckedChanged(sender As Object, e As EventArgs) Handles CB_ByMaxTableGroup.CheckedChanged
        GetMaxTableNoByGroup()
    End Sub

    ''' <summary>
    ''' Copies the group's default name, barcode and image into the fields. The table number is
    ''' recomputed only when a group row is found; otherwise every field is left as it was.
    ''' </summary>
    Private Sub FillGroupTable()
        Dim DT As DataTable
        Dim stm As String = "SELECT GroupName, GroupBarcode, R_ImageTable From GroupBilliards_Table Where R_RoomID =" & Val(cmbGroupNo.SelectedValue & "")
        DT = clsBilliardsTables.SelectStatement(stm)
        If DT.Rows.Count > 0 Then
            txtTableName.Text = DT.Rows(0).Item("GroupName").ToString
            txtBarcodeTable.Text = DT.Rows(0).Item("GroupBarcode").ToString
            ImageName = DT.Rows(0).Item("R_ImageTable").ToString
            FillImage()
            GetMaxTableNoByGroup()
        End If
    End Sub
    ''' <summary>
    ''' ADD selects the first group and turns on numbering by group. It also disables the light code
    ''' boxes, so those codes are saved with whatever ClearComponetns left in them. Edit locks the
    ''' repeat count, because UpdateRecord changes only one record.
    ''' </summary>
    Private Sub OnLoad()
        Select Case Opr
            Case "ADD"
                ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the
                ' group defaults are not reloaded here.
                cmbGroupNo.SelectedIndex = 0
                CB_ByMaxTableGroup.Checked = True
                txtCodeOpenLight.Enabled = False
                txtCloseCodeLight.Enabled = False
            Case "Edit"
                txtRepeatTable.Enabled = False
                lbl_CountOfAddTable.Enabled = False
                txtCloseCodeLight.Enabled = True
                txtCodeOpenLight.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the selection, so group defaults
    ''' are copied only on the user's choice.
    ''' </summary>
    Private Sub cmbGroupNo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbGroupNo.SelectionChangeCommitted
        FillGroupTable()
    End Sub

    ''' <summary>
    ''' The barcode is replaced only when the search dialog reports that a choice was saved.
    ''' Cancelling leaves the field unchanged.
    ''' </summary>
    Private Sub btnItemSearch_Click(sender As Object, e As EventArgs) Handles btn_StripSearch.Click
        Dim MySeach As New frm_SearchAboutItemByPartOfName("", False, 1)
        MySeach.ShowDialog()
        If MySeach.isDoneAndSave Then
            txtBarcodeTable.Text = MySeach.sBarcode
        End If
    End Sub
#Region "----------initiate---------"
    ''' <summary>
    ''' The parent of the working directory, read once when the form instance is created. Both the
    ''' image save and the image load build their paths from it.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    Private Opr As String
    ''' <summary>
    ''' One stream field is shared by SetImageForPB and FillImage, and each of them closes it after
    ''' use.
    ''' </summary>
    Private fs As System.IO.FileStream
    Private TablID As Integer
    Private ImageName As String
    ''' <summary>
    ''' Shared across all instances. It is set after any successful add, update or delete and never
    ''' reset here, so other code can tell that table data changed.
    ''' </summary>
    Public Shared HaveChanged As Boolean = False
#End Region

End Class
