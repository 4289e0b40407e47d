' A Windows Forms screen that lets the user browse, add, edit and delete company records, and it
' also fills a tree with every stored company. The shared field Opr records which toolbar action
' started editing, and the Save button uses it to decide between inserting and modifying. Picking
' a tree node writes the company ID into txtCompNo, and its TextChanged handler then loads that
' record into the fields. EnableControls and DisableControls switch the form between an editing
' mode and an idle mode, and each also sets the toolbar buttons to match. Logo images are stored
' as PNG byte arrays through ImageToBytes and BytesToImage.
Imports POSBuissnes
Imports System.IO
Imports System.ComponentModel

Public Class frm_Company
    ''' <summary>
    ''' Stays 0 until New or Update is pressed, so Save does nothing before either of them has run.
    ''' </summary>
    Dim Opr As Integer 'ID Of Operation  1:New  2:Udate
    Dim imageData__1 As Byte()

    ''' <summary>
    ''' Collects the characters typed while the logo button has focus. BtnLogo_KeyDown compares it
    ''' against a fixed sequence.
    ''' </summary>
    Dim keyDownStrting As String = ""

    ''' <summary>
    ''' Keeps the on-screen keyboard process that visibleKeyboard started, so a second click can
    ''' close that process.
    ''' </summary>
    Dim oskProcess As Process

    Public Sub New()
        MyBase.New()
        ' Runs before InitializeComponent, so at this point none of the designer controls exist
        ' yet.
        ChangeLayoutLanguage()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(Me.ToolStrip1)
        ChangeLanguage(Me)
        Load_TreeCompany()

        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If


        ' Moves the maintenance date forward one year from whatever value the picker holds when
        ' the form loads.
        txtMantinanceDate.Value = Me.txtMantinanceDate.Value.AddYears(1)


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' When Opr is 0, neither branch runs and the click is ignored.
        If Opr = 1 Then
            AddNewRecord()
        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
    End Sub
    Private Sub AddNewRecord()
        'Validation all compoenets
        If Validation() = True Then Exit Sub

        Dim _ID As Integer
        Dim nComp As New POSBuissnes.Company(CInt(Val(txtCompNo.Text)), txtCompAName.Text, txtCompEName.Text, txtCompShortName.Text,
                                        txtAddress.Text, txtPhone.Text, txtFax.Text, txtWebSite.Text, txtEMail.Text,
                                        ImageToBytes(imgCompay.Image), CB_UnderTax.Checked, txtTaxNo.Text, CDate(txtTaxDate.Text),
                                        CDate(txtStartDate.Text), txtHeader.Text, txtFooter.Text, Val(txtServicePer.Text), CDate(txtMantinanceDate.Text), txtCompNote.Text, txtBranchNote.Text, txtIncomeSourceSeq.Text)
        ' The return code is read as follows: 0 means saved, -1 means the name is already used,
        ' and 1 means failure. The last two leave the form in editing mode so the user can correct
        ' the entry. Any other value falls through to the reset steps below.
        _ID = nComp.SaveCompany()
        If _ID = 0 Then
            Dim frm As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
            frm.ShowDialog()
        ElseIf _ID = -1 Then
            Dim frm As New frm_Msg(ChangeMessages("WorningThisNameAlreadyUsed"), False, 0)
            frm.ShowDialog()
            Exit Sub
        ElseIf _ID = 1 Then
            Dim frm As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            frm.ShowDialog()
            Exit Sub
        End If

        ' Disabling controls and enabling buttons after saving
        DisableControls()
        ' Clearing comes after DisableControls, so the fields are left empty and locked, with only
        ' New and Exit available.
        ClearComponetns()

        Load_TreeCompany()
        ' Clearing the number fires txtCompNo_TextChanged. Val("") is 0, so the lookup finds no
        ' match and the fields are cleared once more.
        txtCompNo.Clear()
    End Sub
    ''' <summary>
    ''' Checks three things in order and stops at the first failure: the number is empty, the number
    ''' is not numeric (for example "12a", which shows a message and selects the text), or the
    ''' Arabic name is empty. Returns True when a check fails.
    ''' </summary>
    Private Function Validation() As Boolean
        Dim result As Boolean
        If CheckEmptyText(txtCompNo) Then
            result = True
        ElseIf Not IsNumeric(txtCompNo.Text) Then
            Dim frm As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            frm.ShowDialog()
            txtCompNo.Focus()
            txtCompNo.SelectAll()
            result = True
        ElseIf CheckEmptyText(txtCompAName) Then
            result = True

        End If
        Return result
    End Function

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()
        ' The company number is the key passed to ModifyCompany, so it cannot be edited during an
        ' update.
        txtCompNo.Enabled = False
        txtCompAName.Focus()
        'Other components
        txtStartDate.Enabled = False


    End Sub
    Private Sub UpdateRecord()
        If Validation() = True Then Exit Sub

        Dim msgDelete As MsgBoxResult
        ' MessageBox.Show returns a DialogResult. Comparing it with MsgBoxResult.Yes works because
        ' both enums give Yes the value 6.
        msgDelete = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("Edit"), MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If msgDelete = MsgBoxResult.Yes Then
            ' The image is read from the picture box and not from txtLogoPath, so a logo that was
            ' loaded from the database is written back unchanged.
            imageData__1 = ImageToBytes(imgCompay.Image)
            POSBuissnes.Company.ModifyCompany(CInt(Val(txtCompNo.Text)),
            txtCompAName.Text, txtCompEName.Text, txtCompShortName.Text, txtAddress.Text, txtPhone.Text,
                txtFax.Text, txtWebSite.Text, txtEMail.Text, imageData__1, CB_UnderTax.Checked, txtTaxNo.Text, CDate(txtTaxDate.Text), CDate(txtStartDate.Text), txtHeader.Text, txtFooter.Text,
            Val(txtServicePer.Text), CDate(txtMantinanceDate.Text), txtCompNote.Text, txtBranchNote.Text, txtIncomeSourceSeq.Text)

            Dim frm As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
            frm.ShowDialog()

            ClearComponetns()
            DisableControls()
            Load_TreeCompany()
            txtCompNo.Clear()

        End If

    End Sub

    Private Sub btnUpdateItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UpdateItems.Click

        ' Val gives 0 for an empty or non-numeric percentage, and that 0 is what gets passed on.
        POSBuissnes.Product.UpdateService(Val(txtServicePer.Text))

    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
        txtCompNo.Clear()
    End Sub
    Private Sub DeleteRecord()
        Dim msgDelete As MsgBoxResult
        msgDelete = MessageBox.Show("Are you sure you want to Delete ? ", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If msgDelete = MsgBoxResult.Yes Then
            ' Company number 1 is protected. Val makes "1" and "1.0" both count as 1.
            If Val(txtCompNo.Text) = 1 Then
                Dim frm As New frm_Msg(SharedFunction.ChangeMessages("ContBeDeletedMainCompany"), False, 0)
                frm.ShowDialog()
            Else
                POSBuissnes.Company.RemoveCompany(CInt(Val(txtCompNo.Text)))
                Dim frm As New frm_Msg(ChangeMessages("DeleteSuccessfully"), False, 0)
                frm.ShowDialog()
            End If

            ' The reset runs after any confirmed delete, including the refused attempt on company
            ' 1.
            ClearComponetns()
            DisableControls()
            Load_TreeCompany()
        End If
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        txtCompNo.Clear()
        ClearComponetns()
        txtCompNo.Enabled = True
        txtCompNo.Focus()
        ' The next number is the last serial plus one, so a last serial of 4 gives "5". Setting
        ' the text fires txtCompNo_TextChanged. No record matches the new number, so the fields
        ' stay cleared.
        txtCompNo.Text = (Val(POSBuissnes.Company.GetLastSrl_Company()) + 1)
        txtCompNo.SelectAll()
        'Other components
        txtStartDate.Enabled = False
        txtMantinanceDate.Enabled = False
    End Sub
    ''' <summary>
    ''' Resets every input. Dates are set to today, the maintenance date to one year from today, and
    ''' the service percentage to 0. Clearing txtLogoPath fires its TextChanged handler, but that
    ''' handler skips empty text.
    ''' </summary>
    Private Sub ClearComponetns()
        txtCompAName.Clear()
        txtCompEName.Clear()
        txtLogoPath.Clear()
        txtCompShortName.Clear()
        txtAddress.Clear()
        txtPhone.Clear()
        txtFax.Clear()
        txtWebSite.Clear()
        txtEMail.Clear()
        txtTaxNo.Clear()
        txtTaxDate.Value = DateTime.Now
        txtStartDate.Value = DateTime.Now
        txtHeader.Clear()
        txtFooter.Clear()
        imgCompay.Image = Nothing
        txtServicePer.Text = 0
        txtMantinanceDate.Value = DateTime.Now.AddYears(1)
        txtCompNote.Clear()
        txtBranchNote.Clear()

        txtIncomeSourceSeq.Clear()
        txtSecretKey.Clear()
    End Sub

    ''' <summary>
    ''' Switches the form to editing mode. Only Save stays enabled on the toolbar, so the user must
    ''' save, or refresh, to leave this mode.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        txtAddress.Enabled = True
        txtCompAName.Enabled = True
        Btn_Logo.Enabled = True
        btn_UpdateItems.Enabled = True
        txtCompEName.Enabled = True
        txtCompShortName.Enabled = True
        txtEMail.Enabled = True
        txtFax.Enabled = True
        txtFooter.Enabled = True
        txtHeader.Enabled = True
        txtPhone.Enabled = True

        CB_UnderTax.Enabled = True
        'Enabled accordance to the state of checkbox
        If CB_UnderTax.Checked Then
            txtTaxNo.Enabled = True
            txtTaxDate.Enabled = True
        End If
        txtStartDate.Enabled = True
        txtWebSite.Enabled = True
        txtServicePer.Enabled = True
        Btn_Logo.Enabled = True
        txtIncomeSourceSeq.Enabled = True
        txtSecretKey.Enabled = True
        btn_UpdateItems.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets the toolbar for idle mode. Update and Delete stay disabled until a company node is
    ''' selected in the tree.
    ''' </summary>
    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Locks every input, including the maintenance date and notes, which EnableControls never
    ''' unlocks.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()

        txtAddress.Enabled = False

        txtCompAName.Enabled = False
        txtCompEName.Enabled = False
        Btn_Logo.Enabled = False
        btn_UpdateItems.Enabled = False
        btn_UpdateItems.Enabled = False
        txtCompShortName.Enabled = False
        txtEMail.Enabled = False
        txtFax.Enabled = False
        txtFooter.Enabled = False
        txtHeader.Enabled = False
        txtPhone.Enabled = False
        txtStartDate.Enabled = False
        txtMantinanceDate.Enabled = False
        CB_UnderTax.Enabled = False
        txtTaxDate.Enabled = False
        txtTaxNo.Enabled = False
        txtWebSite.Enabled = False
        txtServicePer.Enabled = False
        txtCompNote.Enabled = False
        txtBranchNote.Enabled = False

        txtIncomeSourceSeq.Enabled = False
        txtSecretKey.Enabled = False
        btn_UpdateItems.Enabled = False
    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        txtCompNo.Clear()
        ClearComponetns()
        Load_TreeCompany()
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Re-encodes any image as PNG bytes by drawing it into a new Bitmap of the same size. Returns
    ''' Nothing when there is no image or when any step throws. The stream and the bitmap are
    ''' released in Finally, before the bytes are returned.
    ''' </summary>
    Private Function ImageToBytes(ByVal MyImage As Image) As Byte()
        Dim FldImageData As Byte()
        Dim FldMemoryStream As MemoryStream
        Dim FldImageWidth As Bitmap
        Try
            If MyImage IsNot Nothing Then
                FldImageWidth = New Bitmap(MyImage, MyImage.Width, MyImage.Height)
                FldMemoryStream = New MemoryStream
                Try
                    FldImageWidth.Save(FldMemoryStream, System.Drawing.Imaging.ImageFormat.Png)
                    FldImageData = FldMemoryStream.ToArray()
                Finally
                    FldMemoryStream.Close()
                    FldImageWidth.Dispose()
                End Try
                Return FldImageData
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Decodes stored bytes back into an image. A failed decode returns Nothing instead of raising
    ''' an error.
    ''' </summary>
    Private Function BytesToImage(ByVal FldName As Byte()) As Image
        Dim FldMemory As MemoryStream
        Dim FldMyImage As Image
        Dim FImageData As Byte()
        Try
            If FldName IsNot DBNull.Value Then
                FImageData = FldName
                FldMemory = New MemoryStream(FImageData)
                Using FldStreamImage As Image = Image.FromStream(FldMemory)
                    ' The decoded image is copied into a new Bitmap. An image made by
                    ' Image.FromStream needs its stream to stay open, and the copy does not, so
                    ' the stream can be closed below.
                    FldMyImage = New Bitmap(FldStreamImage)
                End Using
                FldMemory.Close()
                Return FldMyImage
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Letter keys turn into their uppercase characters through their key codes, for example Keys.A
    ''' (65) becomes "A". Backspace clears the buffer. Every other key is appended, so earlier
    ''' keystrokes block a match until Backspace is pressed.
    ''' </summary>
    Private Sub BtnLogo_KeyDown(sender As Object, e As KeyEventArgs) Handles Btn_Logo.KeyDown
        If e.KeyCode = Keys.Back Then 'If Key = erase 
            keyDownStrting = ""
        Else
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If

        ' An exact match unlocks the start date, maintenance date and note fields, which the
        ' normal edit mode leaves disabled.
        If keyDownStrting.Trim = "MASSPOS" Then
            txtStartDate.Enabled = True
            txtMantinanceDate.Enabled = True
            lbl_MantinanceDate.Enabled = True
            txtMantinanceDate.Enabled = True
            txtCompNote.Enabled = True
            txtBranchNote.Enabled = True

        End If
    End Sub

    Private Sub BtnLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Logo.Click

        Dim _fileName As String
        With PFD_Logo
            .Filter = "Image|*.bmp;*.jpg;*.gif;*.png;*.tif|All Files|*.*"
            .FilterIndex = 1
            Dim ret As DialogResult
            ret = .ShowDialog
            If ret = Windows.Forms.DialogResult.OK Then
                Try 'Try Statement for image format file 
                    Using loaded As Image = Image.FromFile(.FileName)
                        ' The file image is copied and the original is disposed by Using, so the
                        ' file on disk is not kept locked.
                        imgCompay.Image = New Bitmap(loaded)
                    End Using
                    _fileName = PFD_Logo.FileName
                    ' Setting the path fires txtLogoPath_TextChanged, which loads the same file
                    ' into the picture box again.
                    txtLogoPath.Text = _fileName
                Catch ex As Exception

                    Dim frm As New frm_Msg(ChangeMessages("PleaseUsedJustFilesImage"), False, 0)
                    frm.ShowDialog()

                End Try
            End If
        End With
    End Sub

    'Control Functions'
    Private Sub txtCompNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompNo.TextChanged
        Try
            Dim Ds As DataSet
            ' Val and CInt turn empty or non-numeric text into 0. Any exception, including a
            ' missing table, is logged instead of shown to the user.
            Ds = POSBuissnes.Company.GetCompanyInformations_ByID(CInt(Val(txtCompNo.Text)))

            If Ds.Tables(0).Rows.Count > 0 Then
                ' Columns are read by position, so the order of the result set's columns must
                ' match these indexes. Column 9 holds the logo, column 17 is not read, and the
                ' last two values are read by name.
                txtCompAName.Text = Ds.Tables(0).Rows(0).Item(1).ToString
                txtCompEName.Text = Ds.Tables(0).Rows(0).Item(2).ToString
                txtCompShortName.Text = Ds.Tables(0).Rows(0).Item(3).ToString
                txtAddress.Text = Ds.Tables(0).Rows(0).Item(4).ToString
                txtPhone.Text = Ds.Tables(0).Rows(0).Item(5).ToString
                txtFax.Text = Ds.Tables(0).Rows(0).Item(6).ToString
                txtWebSite.Text = Ds.Tables(0).Rows(0).Item(7).ToString
                txtEMail.Text = Ds.Tables(0).Rows(0).Item(8).ToString
                CB_UnderTax.Checked = Ds.Tables(0).Rows(0).Item(10).ToString
                txtTaxNo.Text = Ds.Tables(0).Rows(0).Item(11).ToString
                txtTaxDate.Value = Ds.Tables(0).Rows(0).Item(12).ToString
                txtStartDate.Value = Ds.Tables(0).Rows(0).Item(13).ToString
                txtHeader.Text = Ds.Tables(0).Rows(0).Item(14).ToString
                txtFooter.Text = Ds.Tables(0).Rows(0).Item(15).ToString
                txtServicePer.Text = Ds.Tables(0).Rows(0).Item(16).ToString
                txtMantinanceDate.Value = CDate(CDate(Ds.Tables(0).Rows(0).Item(18)).ToString)
                txtCompNote.Text = Ds.Tables(0).Rows(0).Item(19).ToString
                txtBranchNote.Text = Ds.Tables(0).Rows(0).Item(20).ToString
                ' An empty logo column is shown as no image. Any other value is passed to
                ' BytesToImage.
                If Ds.Tables(0).Rows(0).Item(9).ToString = "" Then
                    imgCompay.Image = Nothing
                Else
                    imgCompay.Image = BytesToImage(Ds.Tables(0).Rows(0).Item(9))
                End If

                txtIncomeSourceSeq.Text = Ds.Tables(0).Rows(0)("IncomeSourceSequence").ToString
                txtSecretKey.Text = Ds.Tables(0).Rows(0)("SecretKey").ToString
            Else
                ClearComponetns()
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            POSDataAccess.ErrorCs.Log_Error(Me.Name, "txtCompNo_TextChanged", ex, User_ID)
        End Try
    End Sub

    Private Sub txtCompAName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompAName.GotFocus

        'Change Input language to Arabic'
        Try
            ' Index 1 is the second installed input language. If fewer languages are installed,
            ' the empty Catch leaves the current input language as it is.
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        Catch
        End Try
    End Sub

    Private Sub txtCompEName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompEName.GotFocus

        'Change Input language to English'
        Try
            ' Index 0 is the first installed input language.
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
        Catch
        End Try
    End Sub

    Private Sub txtCompShortName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompShortName.GotFocus

        'Change Input language to Arabic'
        Try
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        Catch
        End Try
    End Sub

    Private Sub txtAddress_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.GotFocus

        'Change Input language to Arabic'
        Try
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        Catch
        End Try
    End Sub

    Private Sub txtCompAName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompAName.KeyPress, txtCompShortName.KeyPress, txtCompEName.KeyPress, txtCompNo.KeyPress, _
                CB_UnderTax.KeyPress, txtTaxNo.KeyPress, txtTaxDate.KeyPress, txtStartDate.KeyPress, txtMantinanceDate.KeyPress, txtFooter.KeyPress, txtAddress.KeyPress, txtHeader.KeyPress, _
                txtPhone.KeyPress, txtFax.KeyPress, txtEMail.KeyPress, txtWebSite.KeyPress
        Dim key As Int16
        key = Asc(e.KeyChar)
        ' Pressing Enter sends a Tab, which moves focus to the next control in tab order.
        If (key = Keys.Return) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtServicePer_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtServicePer.KeyPress
        ' Which keys are accepted is decided by numeric_ with the Dob validation type.
        numeric_(txtServicePer, e, ValidType.Dob)
    End Sub
    Private Sub txtCompAName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCompAName.Validating
        'If english name is null assign Arabic value to it..'
        If txtCompEName.Text = "" Then txtCompEName.Text = txtCompAName.Text
    End Sub

    ''' <summary>
    ''' Runs after Validating, so the English name has already been copied over before the input
    ''' language is switched back.
    ''' </summary>
    Private Sub txtCompAName_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCompAName.LostFocus

        'Change Input language back to English'
        Try
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0) 'English mode
        Catch
        End Try
    End Sub

    Private Sub txtLogoPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLogoPath.TextChanged
        If txtLogoPath.Text <> "" Then
            ' On Error Resume Next skips any failed step, so an invalid path leaves the current
            ' picture untouched.
            On Error Resume Next
            Dim loaded As Image = Image.FromFile(txtLogoPath.Text)
            imgCompay.Image = New Bitmap(loaded)
            loaded.Dispose()
        End If
    End Sub

    Private Sub txtAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.TextChanged
        'Change Input language to Arabic'
        Try
            ' Runs on every change to the text, including changes made in code such as
            ' ClearComponetns.
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        Catch
        End Try
    End Sub


    Private Sub TreeCompany_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCompany.AfterSelect


        ' The root node has no Tag, so CInt gives 0 for it.
        Dim ds As DataSet = POSBuissnes.Company.GetCompanyInformations_ByID(CInt(TreeCompany.SelectedNode.Tag))

        ' The root node (Level 0) or an ID with no record clears the form and disables Update and
        ' Delete.
        If ds.Tables(0).Rows.Count = 0 Or TreeCompany.SelectedNode.Level = 0 Then
            txtCompNo.Clear()
            ClearComponetns()

            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
        Else
            btn_StripUpdate.Enabled = True
            btn_StripDelete.Enabled = True
            ' Writing the ID fires txtCompNo_TextChanged, and that handler fills in all the
            ' fields.
            txtCompNo.Text = ds.Tables(0).Rows(0).Item(0).ToString
        End If

    End Sub
    Private Sub chkUnderTax_CheckedChanged(sender As Object, e As EventArgs) Handles CB_UnderTax.CheckedChanged
        ' Also requiring Enabled keeps the tax fields locked when a loaded record ticks the box
        ' while the form is in idle mode.
        If CB_UnderTax.Checked And CB_UnderTax.Enabled Then
            txtTaxNo.Enabled = True
            txtTaxDate.Enabled = True
        Else
            txtTaxNo.Enabled = False
            txtTaxDate.Enabled = False
        End If
    End Sub
    Private Sub frmCompany_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch with one root node and a child for each company row. Each
    ''' child's Tag holds the ID from column 0, and its text is the name from column 1 in the Arabic
    ''' interface or column 2 otherwise.
    ''' </summary>
    Private Sub Load_TreeCompany()
        Dim nSize As Integer
        Dim ds As DataSet
        Dim i As Integer


        TreeCompany.Nodes.Clear()
        Dim tn As TreeNode
        tn = New TreeNode(ChangeMessages("CompanyInformation"))
        ds = Company.GetAll_CompanyInformations()

        ' When there are no rows, nSize is -1 and the loop body never runs, so only the root is
        ' added.
        nSize = ds.Tables(0).Rows.Count - 1
        For i = 0 To nSize
            If InterfaceLanguage = InterfaceArabic Then
                Dim tnchild As New TreeNode(ds.Tables(0).Rows(i).Item(1).ToString)
                tnchild.Tag = ds.Tables(0).Rows(i).Item(0).ToString
                tnchild.ForeColor = System.Drawing.Color.Blue
                tn.Nodes.Add(tnchild)
            Else
                Dim tnchild As New TreeNode(ds.Tables(0).Rows(i).Item(2).ToString)
                tnchild.Tag = ds.Tables(0).Rows(i).Item(0).ToString
                tnchild.ForeColor = System.Drawing.Color.Blue
                tn.Nodes.Add(tnchild)
            End If

        Next
        TreeCompany.Nodes.Add(tn)
        tn.ForeColor = System.Drawing.Color.BurlyWood
    End Sub
    Private Sub brtn_Keyboard1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Keyboard1.Click
        visibleKeyboard()
    End Sub
    Private Sub visibleKeyboard()
        ' Starts the on-screen keyboard when none has been started or the last one has exited,
        ' first closing the handle of the exited process. Otherwise the running keyboard is
        ' killed, so the button acts as a toggle.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            ' The OSK is not currently running
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If

            oskProcess = Process.Start("osk")
        Else

            oskProcess.Kill()
        End If
    End Sub

End Class
