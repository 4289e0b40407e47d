' Maintains the cars registered to each customer. A two-level tree lists customers with their car
' numbers, and the same customer table feeds the customer combo box. Selecting a car node loads
' its record into the editors. New or Update unlocks the editors and records the pending operation
' in Opr, and Save dispatches on Opr to insert or update through CustomerCars. Pictures come from
' a file dialog or a camera capture and are kept as bytes in byCarImage between loading and
' updating. Preset Cust_Id and Cust_CarNo make the next customer-node selection open straight into
' adding a car, and an insert writes the car's details back to the public fields.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports POSBuissnes

Public Class frmCustomerCars
    ''' <summary>
    ''' Read on the next customer-node selection. When it has a value, that customer is preselected
    ''' and New mode starts. It is then reset to Nothing so it acts only once. After an insert it
    ''' holds the chosen customer's ID.
    ''' </summary>
    Public Cust_Id As Integer? = Nothing
    ''' <summary>
    ''' Copied into the car-number box when Cust_Id triggers New mode; if it is Nothing, focus goes
    ''' to the empty car-number box instead. After an insert it holds the entered car number.
    ''' </summary>
    Public Cust_CarNo As String = Nothing
    ''' <summary>
    ''' Odometer of the last inserted car, parsed with Val, which stops at the first non-numeric
    ''' character, so "1200km" gives 1200.
    ''' </summary>
    Public CarOdmeter As Double = Nothing

    ''' <summary>
    ''' Pending operation for Save: 1 inserts (set by New) and 2 updates (set by Update). Any other
    ''' value makes Save do nothing.
    ''' </summary>
    Dim Opr As Integer
    ''' <summary>
    ''' Picture bytes sent on update. FillCarInformations fills it from the database or from the
    ''' placeholder image. It is replaced only when the image path box is not blank.
    ''' </summary>
    Dim byCarImage As Byte()
    Dim dtAllCustomer As DataSet
    Dim dtCustomerCars As DataTable
    Dim tnCustomerNameNode As TreeNode
    Dim tnCustomerCarsNode As TreeNode
    Dim dtCarInformations As DataTable
    Dim sfrm_Msg As String = ""
    Dim Result As Integer
    Dim fdSelectImage As New OpenFileDialog()
    ''' <summary>
    ''' Parent of the working directory; file names in the image path box are resolved under its
    ''' Images folder.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))

    Public Sub New()

        ' The UI culture is set before InitializeComponent so the designer's localized resources
        ' load in the interface language.
        If InterfaceLanguage = InterfaceArabic Then
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("ar")
        Else
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        End If
        InitializeComponent()

    End Sub
    Private Sub frmCustomerCars_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
        Me.Close()
    End Sub

    Private Sub frmCustomerCars_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so the user can move through the editors with the Enter key.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmCustomerCars_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Load_TreeCustomersCars()
        DisableControls()
        ' Centers in the screen's working area, e.g. a 1040-pixel-high area and a 600-pixel form
        ' give Top = 0 + CInt(520 - 300) = 220.
        Dim WorkingRectangle As Rectangle = Screen.FromControl(Me).WorkingArea
        Top = WorkingRectangle.Top + CInt((WorkingRectangle.Height / 2) - (Height / 2))
        Left = WorkingRectangle.Left + CInt((WorkingRectangle.Width / 2) - (Width / 2))
        ' In auto-repair mode the form is pinned to the top edge while keeping the centered X
        ' position.
        If bSysIsAutoRepair Then
            StartPosition = FormStartPosition.Manual
            Location = New Point(Location.X, 0)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both the tree and the combo box from one customer query. Level-0 nodes show the
    ''' name and carry Cust_ID as a string Tag. Level-1 nodes show and carry the car number.
    ''' </summary>
    Private Sub Load_TreeCustomersCars()
        trCustomersCars.Nodes.Clear()

        dtAllCustomer = Customer.GetAll_CustomerInformations(CompID, LocalBranchNo)

        For i As Integer = 0 To dtAllCustomer.Tables(0).Rows.Count - 1
            tnCustomerNameNode = New TreeNode(dtAllCustomer.Tables(0).Rows(i).Item("Cust_Name").ToString)
            tnCustomerNameNode.Tag = dtAllCustomer.Tables(0).Rows(i).Item("Cust_ID").ToString
            ' Runs one car query per customer, so load time grows with the number of customers.
            dtCustomerCars = CustomerCars.SelectAll_CustomerCars_ByCustID(dtAllCustomer.Tables(0).Rows(i).Item("Cust_ID"))

            For x As Integer = 0 To dtCustomerCars.Rows.Count - 1
                tnCustomerCarsNode = New TreeNode(dtCustomerCars.Rows(x).Item("Cust_CarNumber").ToString)
                tnCustomerCarsNode.Tag = dtCustomerCars.Rows(x).Item("Cust_CarNumber")
                tnCustomerNameNode.Nodes.Add(tnCustomerCarsNode)
            Next
            trCustomersCars.Nodes.Add(tnCustomerNameNode)
            tnCustomerNameNode.ForeColor = Color.Red
        Next

        cmbCustomerName.DataSource = dtAllCustomer.Tables(0)
        cmbCustomerName.ValueMember = dtAllCustomer.Tables(0).Columns("Cust_ID").ToString
        cmbCustomerName.DisplayMember = dtAllCustomer.Tables(0).Columns("Cust_Name").ToString
        ' -1 leaves the combo box with no selection, which Validation reports until a customer is
        ' chosen.
        cmbCustomerName.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Called with the customer node's Tag first and the car number second, and forwards them to
    ''' Select_CustomerCar_ByID in that same order. When no row comes back, the editors and buttons
    ''' are left unchanged.
    ''' </summary>
    Private Sub FillCarInformations(CarNumber, CustID)

        dtCarInformations = CustomerCars.Select_CustomerCar_ByID(CarNumber, CustID)

        If dtCarInformations.Rows.Count > 0 Then
            cmbCustomerName.SelectedValue = dtCarInformations.Rows(0).Item("Cust_ID")
            tbCarNumber.Text = dtCarInformations.Rows(0).Item("Cust_CarNumber")
            tbCarOdometer.Text = dtCarInformations.Rows(0).Item("CarOdometer")
            tbNote.Text = dtCarInformations.Rows(0).Item("Note")
            ' A null picture column shows and stores the bundled unknown_car.jpg, so byCarImage is
            ' never left empty after a load.
            If IsDBNull(dtCarInformations.Rows(0).Item("CarImage")) Then
                cbNothingImage.Checked = True

                imgCarImage.Image = Image.FromFile(SharedFunction.sProjectFloders.FullName & "\Images\unknown_car.jpg")

                byCarImage = SharedFunction.saveImg(SharedFunction.sProjectFloders.FullName & "\Images\unknown_car.jpg")

            Else
                cbNothingImage.Checked = False

                imgCarImage.Image = SharedFunction.ConvertByteImageToImage(dtCarInformations.Rows(0).Item("CarImage"))

                byCarImage = dtCarInformations.Rows(0).Item("CarImage")

            End If
            ' Loaded-record state: Update and Delete become available and Save stays off until an
            ' edit mode is entered.
            btnSave.Enabled = False
            btnDelete.Enabled = True
            btnUpdate.Enabled = True
            btnExit.Enabled = True
            btnNew.Enabled = True
        End If
    End Sub

    'Control buttons
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Insert mode clears all editors and leaves the customer box open for the new car's owner.
        Opr = 1

        EnableControls()

        tbCarNumber.Clear()
        ClearComponetns()
        tbCarNumber.Enabled = True
        cmbCustomerName.Focus()

    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' Keeps the loaded values and the selected tree node, because UpdateRecord passes that
        ' node's Tag as its last argument.
        Opr = 2
        EnableControls()
        tbCarNumber.Focus()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        MsgBox("لم يتم اتمام الكود يجب اولا التحقق من العمليات على السيارات والية الشطب")
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveRecordChanges()
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        DisableControls()
        tbCarNumber.Clear()
        ClearComponetns()
        Load_TreeCustomersCars()

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub SaveRecordChanges()
        ' Save is enabled only by EnableControls, which is reached through New or Update, so Opr
        ' has been set by then.
        If Opr = 1 Then
            AddNewRecord()

        ElseIf Opr = 2 Then
            UpdateRecord()
        End If
    End Sub
    ''' <summary>
    ''' Validation returns True on failure, so a failed check ends the method before anything is
    ''' written.
    ''' </summary>
    Private Sub AddNewRecord()

        If Validation() Then
            Exit Sub
        End If

        ' The odometer is sent as trimmed text, and the picture is read from the path box at save
        ' time rather than taken from byCarImage.
        Result = CustomerCars.AddCar(cmbCustomerName.SelectedValue, tbCarNumber.Text.Trim, tbCarOdometer.Text.Trim, SharedFunction.saveImg(tbImagePath.Text), tbNote.Text.Trim, cbNothingImage.Checked)

        ' A result of 1 is success, -1 means this customer and car pair already exists, and 0 is
        ' failure. Only -1 keeps the form open; 1 and 0 both go on to the message, the public
        ' fields and Dispose.
        If Result = 1 Then
            If InterfaceLanguage = InterfaceArabic Then
                sfrm_Msg = "تمت عمليه الحفظ بنجاح"
            Else
                sfrm_Msg = "Saved.....Succesfully"
            End If

        ElseIf Result = -1 Then

            If InterfaceLanguage = InterfaceArabic Then
                sfrm_Msg = "لم تتم عملية الحفظ, تم التعريف مسبقا للسيارة والزبون"
            Else
                sfrm_Msg = "This Name And Care Number Already Used ! "
            End If
            Dim Exist_Msg As New frm_Msg(sfrm_Msg, False, 0)
            Exist_Msg.ShowDialog()
            Exist_Msg.Dispose()
            Exit Sub
        ElseIf Result = 0 Then
            If InterfaceLanguage = InterfaceArabic Then
                sfrm_Msg = "لم تتم عملية الحفظ"
            Else
                sfrm_Msg = "Save Failed "
            End If
        End If
        Dim Result_Msg As New frm_Msg(sfrm_Msg, False, 0)
        Result_Msg.ShowDialog()
        Result_Msg.Dispose()

        ' The public fields are set before Dispose, so they stay readable on the form instance
        ' afterward.
        CarOdmeter = Val(tbCarOdometer.Text)
        Cust_Id = cmbCustomerName.SelectedValue
        Cust_CarNo = tbCarNumber.Text

        Me.Dispose()

    End Sub
    Private Sub UpdateRecord()
        Dim msgResult As MsgBoxResult
        If Validation() Then
            Exit Sub
        Else
            If InterfaceLanguage = InterfaceArabic Then
                ' Button2 makes No the default, so pressing Enter on the prompt does not update.
                msgResult = MessageBox.Show("هل أنت متأكد من تعديل السجل ؟", "تعديل سجل", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

            Else
                msgResult = MessageBox.Show("Are you sure you want to update information ?", "Edit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            End If
            ' MessageBox returns a DialogResult, and its Yes has the same numeric value (6) as
            ' MsgBoxResult.Yes, so the comparison holds.
            If msgResult = MsgBoxResult.Yes Then
                ' With no new path, byCarImage keeps the bytes loaded by FillCarInformations,
                ' including the placeholder when the record had no picture.
                If tbImagePath.Text.Trim <> "" Then
                    byCarImage = SharedFunction.saveImg(tbImagePath.Text)
                End If
                ' The last argument is the selected tree node's Tag, which is the car number when
                ' a car node was selected before Update.
                Result = CustomerCars.Update_CustomerCar(cmbCustomerName.SelectedValue, tbCarNumber.Text.Trim, tbCarOdometer.Text.Trim, byCarImage, tbNote.Text.Trim, cbNothingImage.Checked, trCustomersCars.SelectedNode.Tag)

                If Result = 1 Then
                    If InterfaceLanguage = InterfaceArabic Then
                        sfrm_Msg = "تمت عمليه التعديل  بنجاح"
                    Else
                        sfrm_Msg = "Update.....Succesfully"
                    End If
                ElseIf Result = -1 Then

                    ' A result of -1 means the car number is taken. The form stays in edit mode
                    ' with the number selected for retyping.
                    If InterfaceLanguage = InterfaceArabic Then
                        sfrm_Msg = "لم تتم عملية الحفظ, تم تعريف السيارة مسباقا"
                    Else
                        sfrm_Msg = "This Care Number Already Used ! "
                    End If
                    Dim frm_Msg_ As New frm_Msg(sfrm_Msg, False, 0)
                    frm_Msg_.ShowDialog()
                    frm_Msg_.Dispose()
                    tbCarNumber.SelectAll()
                    Exit Sub
                ElseIf Result = 0 Then
                    ' On a failure the form also stays in edit mode, so the user can retry Save.
                    If InterfaceLanguage = InterfaceArabic Then
                        sfrm_Msg = "لم تتم عملية التعديل "
                    Else
                        sfrm_Msg = "Update Failed "
                    End If
                    Dim Result_Msg As New frm_Msg(sfrm_Msg, False, 0)
                    Result_Msg.ShowDialog()
                    Result_Msg.Dispose()
                    Exit Sub
                End If

                Dim Result_Msg_ As New frm_Msg(sfrm_Msg, False, 0)
                Result_Msg_.ShowDialog()
                Result_Msg_.Dispose()

                ' After success the form returns to browse mode and the tree is reloaded so a
                ' renamed car number appears.
                DisableControls()
                ClearComponetns()
                Load_TreeCustomersCars()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Edit mode: the inputs are unlocked and, through DisableButtons, Save is the only enabled
    ''' button.
    ''' </summary>
    Private Sub EnableControls()
        DisableButtons()
        tbCarOdometer.Enabled = True
        cmbCustomerName.Enabled = True
        BtnLogo.Enabled = True
        btnCamera.Enabled = True
        tbNote.Enabled = True
        tbCarNumber.Enabled = True
    End Sub
    Private Sub EnableButtons()
        btnNew.Enabled = True
        btnUpdate.Enabled = False
        btnDelete.Enabled = False
        btnExit.Enabled = True
        btnSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Browse mode: the inputs are locked and only New and Exit are enabled, through EnableButtons.
    ''' </summary>
    Private Sub DisableControls()
        EnableButtons()
        tbCarOdometer.Enabled = False
        cmbCustomerName.Enabled = False
        BtnLogo.Enabled = False
        tbCarNumber.Enabled = False
        btnCamera.Enabled = False
        tbNote.Enabled = False
    End Sub

    Private Sub DisableButtons()
        btnNew.Enabled = False
        btnUpdate.Enabled = False
        btnDelete.Enabled = False
        btnExit.Enabled = False
        btnSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Returns True as soon as one check fails, in this order: empty car number, non-numeric
    ''' odometer, empty odometer, no customer selected. Empty odometer text already fails IsNumeric.
    ''' </summary>
    Private Function Validation() As Boolean

        If CheckEmptyText(tbCarNumber) Then
            Return True
        ElseIf Not IsNumeric(tbCarOdometer.Text) Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim frm_Msg_ As New frm_Msg(" الرجاء استخدام الأرقام للمسافة المقطوعة", False, 0)
                frm_Msg_.ShowDialog()
                frm_Msg_.Dispose()
            Else
                Dim frm_Msg_ As New frm_Msg("Please Use Number Only For Car Odometer ", False, 0)
                frm_Msg_.ShowDialog()
                frm_Msg_.Dispose()
            End If
            tbCarOdometer.Focus()
            tbCarOdometer.SelectAll()
            Return True
        ElseIf CheckEmptyText(tbCarOdometer) Then
            Return True
        ElseIf cmbCustomerName.SelectedIndex = -1 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim frm_Msg_ As New frm_Msg("الرجاء اختيار اسم العميل  ", False, 0)
                frm_Msg_.ShowDialog()
                frm_Msg_.Dispose()
            Else
                Dim frm_Msg_ As New frm_Msg("Please Select Customer Name ", False, 0)
                frm_Msg_.ShowDialog()
                frm_Msg_.Dispose()
            End If

            Return True
        End If
        Return False
    End Function

    Private Sub ClearComponetns()
        tbCarOdometer.Clear()
        tbNote.Clear()
        tbImagePath.Clear()
        tbCarNumber.Clear()
        imgCarImage.Image = Nothing
        ' A checked box marks the record as having no picture. Choosing or capturing an image
        ' unchecks it.
        cbNothingImage.Checked = True
    End Sub

    Private Sub txtSubCatEDesc_GotFocus(sender As Object, e As System.EventArgs)
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
    End Sub

    Private Sub tbCarOdometer_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbCarOdometer.KeyPress
        numeric_(tbCarOdometer, e, ValidType.Dob)
    End Sub

    ''' <summary>
    ''' Enter checks whether the car number is already registered. The trimmed text is looked up
    ''' as entered. On a match the box is emptied and refocused.
    ''' </summary>
    Private Sub tbCarNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles tbCarNumber.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim dt As DataTable = CustomerCars.CustomerCars_ByCarNumber(tbCarNumber.Text.Trim)
            If dt.Rows.Count > 0 Then
                Dim Result_Msg_ As New frm_Msg(SharedFunction.ChangeMessages("Carnumberentered"), False, 0)
                Result_Msg_.ShowDialog()
                Result_Msg_.Dispose()
                tbCarNumber.Text = Nothing
                tbCarNumber.Focus()
            End If
        End If
    End Sub
    Private Sub txtCarNumber_LostFocus(sender As Object, e As EventArgs) Handles tbCarNumber.LostFocus
        If Trim(tbCarNumber.Text) = "" Then
            Exit Sub
        End If
    End Sub


    Private Sub txtLogoPath_TextChanged(sender As Object, e As EventArgs) Handles tbImagePath.TextChanged
        If tbImagePath.Text <> "" Then
            ' Load errors are swallowed so the previous picture stays. When BtnLogo or btnCamera
            ' puts a full path in the box, the combined path does not resolve, and those handlers
            ' load the picture themselves.
            On Error Resume Next
            imgCarImage.Image = Image.FromFile(mypath.FullName & "\Images\" & tbImagePath.Text)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnlblCustomerName.LinkClicked
        ' If a form named "ofrmInvoiceCustomer" is already an MDI child, IsLoaded brings it
        ' forward instead of opening a new customer dialog.
        If Not IsLoaded("ofrmInvoiceCustomer") Then
            Dim frmCustomer_ As New frm_Customer(False, False)
            Me.SendToBack()
            frmCustomer_.BringToFront()
            frmCustomer_.ShowDialog()
            frmCustomer_.Dispose()
        End If
        ' Reloaded in both cases so a newly added customer appears in the tree and the combo box.
        Load_TreeCustomersCars()
    End Sub

    ''' <summary>
    ''' Matches MDI children by Name, restores a found form to Normal and activates it. Any
    ''' exception, such as a Nothing ParentForm, gives False.
    ''' </summary>
    Private Function IsLoaded(ByVal FormName As String) As Boolean
        Try
            IsLoaded = False

            For Each ofrm As Form In Me.ParentForm.MdiChildren

                If ofrm.Name = FormName Then
                    If ofrm.MinimizeBox = True Or ofrm.MaximizeBox = True Then

                        ofrm.WindowState = FormWindowState.Normal
                    End If
                    ofrm.Activate()
                    IsLoaded = True
                    Exit For
                End If

            Next

        Catch ex As Exception
            IsLoaded = False
        End Try

    End Function

    Private Sub BtnLogo_Click(sender As Object, e As EventArgs) Handles BtnLogo.Click
        Dim strFName As String
        With fdSelectImage
            .Filter = "Bitmap |*.bmp| JPG | *.jpg | GIF | *.gif | All Files|*.*"
            ' Index 4 is "All Files", the fourth pair in the filter string, so every file type
            ' shows at first.
            .FilterIndex = 4
            .RestoreDirectory = True
            If .ShowDialog() = DialogResult.OK Then
                strFName = fdSelectImage.FileName
                ' Setting the path raises TextChanged before the direct load below. A file that
                ' cannot be read as an image clears both the picture and the path.
                tbImagePath.Text = strFName
                Try
                    imgCarImage.Image = Image.FromFile(strFName)
                    cbNothingImage.Checked = False
                Catch ex As Exception
                    imgCarImage.Image = Nothing
                    tbImagePath.Text = ""

                End Try
            End If
        End With

    End Sub
    Private Function SavingImage(ByVal SourcePath As String) As String

        'Put image in ImageFile and then image path destination
        'Combination path+name
        Dim NewDestination As String

        'Split Path name and construct the new path 
        Dim strArr As String() = Split(SourcePath, "\")
        Dim loc As Integer = strArr.Length
        Dim FolderPath As String = ""
        Dim FileName As String = ""

        'Path destination to save pic
        FolderPath = mypath.FullName & "\Images"
        Dim destination As String = mypath.FullName & "\Images"
        FileName = strArr(loc - 1)

        Dim IsDirectoryExist As New DirectoryInfo(FolderPath)
        If Not IsDirectoryExist.Exists Then
            IsDirectoryExist.Create()

            File.Copy(SourcePath, FileName, True)
            Return FileName
        Else

            NewDestination = FolderPath & "\" & FileName
            If Not Directory.Exists(NewDestination) Then
                Dim Result = MsgBoxResult.Yes
                If Result = MsgBoxResult.Yes Then
                    tbCarOdometer.Focus()
                Else
                    Return ""

                End If
            End If

            'Copy image in new path with it's name and overwrite it
            Try
                File.Copy(SourcePath, FolderPath & "\" & FileName, True)
                Return FileName

            Catch ex As Exception
                Dim pathImage As String = strArr(loc - 1)

                Try
                    File.Copy(SourcePath, pathImage, True)

                Catch ex1 As Exception
                    Dim strArr_ As String() = Split(pathImage, "\")
                    Dim loc_ As Integer = strArr_.Length
                    Dim n As String() = Split(strArr_(loc_ - 1), ".")
                    Dim img As String = Trim(tbCarOdometer.Text) + "." + n(1)

                    My.Computer.FileSystem.RenameFile(SourcePath, SourcePath)

                    File.Copy(SourcePath, pathImage, True)

                End Try
                Return pathImage
            End Try

        End If
    End Function

    Private Sub TreeSubCategory_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trCustomersCars.AfterSelect
        ' A customer node either starts a preset insert, when Cust_Id was set, or just selects
        ' that customer. Val turns the string Tag back into a number for SelectedValue.
        If trCustomersCars.SelectedNode.Level = 0 Then

            ClearComponetns()
            If Not IsNothing(Cust_Id) Then

                cmbCustomerName.SelectedValue = Cust_Id
                Cust_Id = Nothing
                ' Cust_Id is cleared before btnNew_Click, so later customer selections behave
                ' normally.
                btnNew_Click(sender, e)
                If Cust_CarNo <> Nothing Then
                    tbCarNumber.Text = Cust_CarNo
                    tbCarOdometer.Focus()
                Else
                    tbCarNumber.Focus()
                End If

            Else
                cmbCustomerName.SelectedValue = Val(trCustomersCars.SelectedNode.Tag)
            End If


        End If

        ' A car node loads that car's record; its parent node supplies the customer ID.
        If trCustomersCars.SelectedNode.Level = 1 Then
            FillCarInformations(trCustomersCars.SelectedNode.Parent.Tag, trCustomersCars.SelectedNode.Tag)
        End If

    End Sub

    Private Sub btnCamera_Click(sender As Object, e As EventArgs) Handles btnCamera.Click


        CaptureType = 4


        Dim _frmCameraCapture As New frm_CameraCapture
        _frmCameraCapture.ShowDialog()

        ' The capture dialog is expected to leave its picture at this fixed path. If no file
        ' exists there, for example when capture was cancelled, nothing changes.
        Dim filePath As String = IO.Directory.GetCurrentDirectory & "\GifImgs\TakeImage.bmp"
        If Not IO.File.Exists(filePath) Then
            Exit Sub
        End If


        tbImagePath.Text = IO.Directory.GetCurrentDirectory & "\GifImgs\TakeImage.bmp"

        Try

            ' Copying into a new Bitmap lets the Using block dispose the loaded image, which
            ' releases the file lock GDI+ holds, so the next capture can overwrite the file.
            Using img As Image = Image.FromFile(filePath)
                imgCarImage.Image = New Bitmap(img)
            End Using
            cbNothingImage.Checked = False
        Catch ex As Exception
            imgCarImage.Image = Nothing

            tbImagePath.Text = ""

        End Try

    End Sub

End Class
