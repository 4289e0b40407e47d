' Lets the product form reset its entry fields, pick item and display-screen pictures, and write
' them under Images\Products below mypath.FullName. ReadImage opens the chosen file through the
' FileStream fields fsImgItem and fsDisplay for the previews, names the item picture from the
' filtered barcode with a fixed ".gif" suffix, and records the source in Filepath. SavingImage
' later closes those streams, deletes or renames any existing target, and writes from the Tag
' paths of Btn_SelectLogo and btn_DisplayScreen. The ItemImage and ViewImage flags gate each
' branch, and imgType, set before ReadImage is called, chooses which preview it fills.
Imports System.IO

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

#Region "Clear"
    ''' <summary>
    ''' Puts the form back into new-record state: Opr becomes 1, numeric boxes show "0", text boxes
    ''' are emptied, IsActive and IsVisible are ticked, both previews are cleared and the scale
    ''' class list is hidden. Refresh and Cancel call it after DisableControls.
    ''' </summary>
    Private Sub ClearComponetns()
        Me.CB_EnterSerial.Checked = False
        Call EnableButtons()
        ' txtP_EDesc_TextChanged mirrors the English description only while Opr is 2, so after a
        ' clear typing in that box copies nothing.
        Opr = 1
        Me.txtMainCatNo.Text = ""
        Me.txtSubCatNo.Text = ""
        ' The Integer 0 is converted to the string "0" for Text; the same holds for every numeric
        ' box below.
        Me.txtMaxQty.Text = 0
        Me.txtMinQty.Text = 0
        Me.txtUnitNo.Text = ""
        Me.txtSrlNo.Text = ""
        Me.txtNotes.Text = ""
        Me.txtP_AName.Text = ""
        Me.txtQtyStore.Text = ""
        Me.dtp_DateDayCount.Text = ""
        Me.txtP_Barcode.Text = ""
        Me.txtP_CurrentQty.Text = 0
        Me.txtAddQty.Text = 0
        ' CurrentQty is reset together with its text box so the two start equal.
        CurrentQty = 0
        Me.txtP_No.Text = ""
        Me.txtP_No.Tag = ""
        Me.txtp_Price1.Text = 0
        Me.txtp_Price2.Text = 0
        Me.txtp_Price3.Text = 0
        Me.txtSellLinmit.Text = 0
        Me.txtStartQty.Text = 0
        Me.txtCost.Text = 0
        Me.txtpPoints.Text = 0
        Me.txtBulkQuantity.Text = 0
        Me.txtFirstCost.Text = 0
        Me.txtLastCost.Text = 0
        Me.txtLowestCost.Text = 0
        Me.txtHeightCost.Text = 0
        Me.txtService.Text = 0
        Me.txtDiscount.Text = 0
        Me.txtValidPeriod.Text = 0
        Me.txtUpperDiscount.Text = 0
        '''Deafault Data in CheckBoxs
        Me.CB_IsActive.Checked = True
        Me.CB_Isvisible.Checked = True
        Me.CB_QtyLessThanZero.Checked = False
        Me.CB_scale.Checked = False
        Me.CB_Expenses.Checked = False
        Me.CB_RelatedItems.Checked = False


        '''''''''''''''''''''''''''''''' Start 2nd Tab of items ''''''''''''''''''''''''''
        Me.txtP_EDesc.Text = ""
        Me.txtP_No1.Text = ""
        Me.txtP_EDesc1.Text = ""
        '''' Details of Product(item Image AND View_Image) ,
        Me.txtLogoPath.Text = ""
        ' Only the pictures are detached here; fsImgItem and fsDisplay are closed by ReadImage and
        ' SavingImage before they reopen or overwrite a file.
        Me.imgItem.Image = Nothing
        Me.txtDisplayScreenPathcc.Text = ""
        Me.imgDisplayScreen.Image = Nothing
        Me.cmbScaleClass.Visible = False
        ' With cmbScaleClass hidden, the barcode box returns to 191 by 20 pixels.
        Me.txtP_Barcode.Size = New Size(191, 20)
    End Sub
#End Region

    Private Sub frmProducts_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, including the one from btnExit_Click.
        Call VisibleBtn(Me, Me.MdiParent)
    End Sub
    Private Sub frmProducts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's KeyDown sees keys typed in child controls only when KeyPreview is on; Enter
        ' is then sent on as Tab to move focus to the next control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
#Region "Save "
    Private Sub BtnLogo_Click(sender As Object, e As EventArgs)
        Dim OpenDialog As New OpenFileDialog()
        OpenDialog.Filter = "Bitmap |*.bmp| JPG | *.jpg | GIF | *.gif | All Files|*.*"
        ' FilterIndex counts from 1, so 4 selects the fourth pair, "All Files".
        OpenDialog.FilterIndex = 4
        OpenDialog.RestoreDirectory = True
        If OpenDialog.ShowDialog() = DialogResult.OK Then
            ' SavingImage returns Nothing for a missing file, which leaves txtLogoPath empty; the
            ' load below then fails and is ignored.
            Dim Imgname As String = SavingImage(Trim(OpenDialog.FileName), 0)
            Me.txtLogoPath.Text = Imgname
            Try
                ' A load failure is ignored, leaving whatever picture imgItem held before.
                Me.imgItem.Image = Image.FromFile(mypath.FullName & "\Images\Products\items\" & Imgname)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Function SavingImage(SourcePath As String, imgType As Short) As String
        ' If the source file does not exist, the function returns Nothing and nothing is written.
        ' Otherwise it returns the item image's name in Images\Products\items, txtLogoPath.Text.
        If Not File.Exists(SourcePath) Then Exit Function
        Dim Picture As System.Drawing.Image
        Dim rand As Random = New Random
        Dim isImgExist As Boolean = False
        Dim x As Integer = 0
        ' Picture is read here only to give the view image its width and height further down.
        Picture = Image.FromFile(SourcePath)
        Dim imgDisplayExtension As String = mypath.Extension
        ' The three folders are created one by one, each only when missing, so later saves and
        ' copies have a target.
        If Not System.IO.Directory.Exists(mypath.FullName & "\Images\Products") Then
            System.IO.Directory.CreateDirectory(mypath.FullName & "\Images\Products")
        End If
        If Not System.IO.Directory.Exists(mypath.FullName & "\Images\Products\items") Then
            System.IO.Directory.CreateDirectory(mypath.FullName & "\Images\Products\items")
        End If

        If Not System.IO.Directory.Exists(mypath.FullName & "\Images\Products\views") Then
            System.IO.Directory.CreateDirectory(mypath.FullName & "\Images\Products\views")
        End If
        Try
        Catch ex As Exception
        End Try
        Try
            ' Releases the picture held by the camera capture form; if it has none, Dispose on
            ' Nothing raises and the error is ignored.
            frm_CameraCapture.PictureBoxShowItem.Image.Dispose()
        Catch ex As Exception
        End Try

        ' Item branch. The preview and fsImgItem are released first so the existing target can be
        ' deleted; if deletion still fails, the loop below picks a new name instead of
        ' overwriting.
        If ItemImage = 1 Then
            Try
                Me.imgItem.Image = Nothing
                If Not fsImgItem Is Nothing Then
                    fsImgItem.Close()
                    fsImgItem.Dispose()
                    fsImgItem = Nothing
                End If

                isImgExist = False
                If File.Exists(mypath.FullName & "\Images\Products\items\" & txtLogoPath.Text) Then
                    Try
                        File.Delete(mypath.FullName & "\Images\Products\items\" & txtLogoPath.Text)
                    Catch ex As Exception
                        isImgExist = True
                    End Try
                    ' Tries random suffixes 1 to 20 until a free name appears, e.g. "123.gif"
                    ' becomes "123_7.gif" when that name is unused; txtLogoPath then holds the new
                    ' name.
                    Do While isImgExist = True
                        x = rand.Next(1, 21)
                        If File.Exists(mypath.FullName & "\Images\Products\items\" & txtLogoPath.Text.Replace(".gif", "") & "_" & x.ToString & ".gif") Then
                        Else
                            Me.txtLogoPath.Text = txtLogoPath.Text.Replace(".gif", "") & "_" & x.ToString & ".gif"
                            Exit Do
                        End If
                    Loop
                    ' Contains is case-sensitive, so a ".GIF" source takes the resize path; only
                    ' ".gif" sources are copied byte for byte.
                    If Not Btn_SelectLogo.Tag.Contains(".gif") Then

                        Dim bmpResized As New Bitmap(110, 110)
                        ' This Bitmap constructor stretches the source to exactly 110 by 110,
                        ' without keeping its aspect ratio.
                        bmpResized = New Bitmap(Image.FromFile(Btn_SelectLogo.Tag), 110, 110)
                        bmpResized.Save(Path.Combine(mypath.FullName, "Images", "Products", "items", txtLogoPath.Text))
                    Else
                        System.IO.File.Copy(Btn_SelectLogo.Tag, mypath.FullName & "\Images\Products\items\" & txtLogoPath.Text, True)
                    End If
                Else

                    If Not Btn_SelectLogo.Tag.Contains(".gif") Then
                        Dim bmpResized As New Bitmap(110, 110)
                        bmpResized = New Bitmap(Image.FromFile(Btn_SelectLogo.Tag), 110, 110)
                        bmpResized.Save(Path.Combine(mypath.FullName, "Images", "Products", "items", txtLogoPath.Text))

                    Else
                        System.IO.File.Copy(Btn_SelectLogo.Tag, mypath.FullName & "\Images\Products\items\" & txtLogoPath.Text, True)
                    End If

                End If
            Catch ex As Exception
            End Try

        End If

        ' View branch, built like the item branch, but the output takes Picture's size and
        ' renaming keeps imgDisplayExtension, e.g. "123.jpg" becomes "123_5.jpg".
        If ViewImage = 1 Then

            ' When no file of that name exists, the write below sits outside any Try, so a failure
            ' there reaches the caller, unlike the item branch.
            If File.Exists(mypath.FullName & "\Images\Products\views\" & txtDisplayScreenPathcc.Text) Then

                Try
                    Me.imgDisplayScreen.Image = Nothing
                    If Not fsDisplay Is Nothing Then
                        fsDisplay.Close()
                        fsDisplay.Dispose()
                        fsDisplay = Nothing
                    End If

                    isImgExist = False
                    Try
                        File.Delete(mypath.FullName & "\Images\Products\views\" & txtDisplayScreenPathcc.Text)
                    Catch ex As Exception
                        isImgExist = True
                    End Try
                    Do While isImgExist = True
                        x = rand.Next(1, 21)
                        If File.Exists(mypath.FullName & "\Images\Products\views\" & txtDisplayScreenPathcc.Text.Replace(imgDisplayExtension, "") & "_" & x.ToString & imgDisplayExtension) Then
                        Else
                            Me.txtDisplayScreenPathcc.Text = txtDisplayScreenPathcc.Text.Replace(imgDisplayExtension, "") & "_" & x.ToString & imgDisplayExtension
                            Exit Do
                        End If
                    Loop
                    If Not btn_DisplayScreen.Tag.Contains(".gif") Then
                        Dim bmpResized As New Bitmap(Picture.Width, Picture.Height)
                        bmpResized = New Bitmap(Image.FromFile(btn_DisplayScreen.Tag), Picture.Width, Picture.Height)
                        bmpResized.Save(Path.Combine(mypath.FullName, "Images", "Products", "views", txtDisplayScreenPathcc.Text))
                    Else
                        System.IO.File.Copy(btn_DisplayScreen.Tag, mypath.FullName & "\Images\Products\views\" & txtDisplayScreenPathcc.Text, True)


                    End If

                Catch ex As Exception
                End Try
            Else
                If Not btn_DisplayScreen.Tag.Contains(".gif") Then
                    Dim bmpResized As New Bitmap(Picture.Width, Picture.Height)
                    bmpResized = New Bitmap(Image.FromFile(btn_DisplayScreen.Tag), Picture.Width, Picture.Height)
                    bmpResized.Save(Path.Combine(mypath.FullName, "Images", "Products", "views", txtDisplayScreenPathcc.Text))
                Else
                    System.IO.File.Copy(btn_DisplayScreen.Tag, mypath.FullName & "\Images\Products\views\" & txtDisplayScreenPathcc.Text, True)
                End If

            End If
        End If

        ' The item name is returned even when only the view image was written, and it carries any
        ' suffix added by the rename loop.
        Return txtLogoPath.Text
    End Function
    Private Sub ReadImage(ByVal txtImageName As TextBox, ByVal imgbSelectedImage As PictureBox)
        ' The new picture names come from the filtered barcode, so they follow the current barcode
        ' rather than the source file's name.
        Dim imgName As String = filterBarcode(txtP_Barcode)
        Dim OpenDialog As New OpenFileDialog()
        OpenDialog.Filter = "Bitmap |*.bmp| JPG | *.jpg | JPEG | *.jpeg | GIF | *.gif | All Files|*.*"
        ' Index 5 selects "All Files".
        OpenDialog.FilterIndex = 5
        OpenDialog.RestoreDirectory = True
        If OpenDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try

                Dim extension As String
                Filepath = Trim(OpenDialog.FileName)
                extension = System.IO.Path.GetExtension(Filepath)
                ' imgType 1 fills the item preview and, when ViewImage is 1, the display preview
                ' from the same file; imgType 2 below fills only the display preview.
                If ItemImage = 1 And imgType = 1 Then
                    Me.imgItem.Image = Nothing
                    If Not fsImgItem Is Nothing Then
                        fsImgItem.Close()
                        fsImgItem.Dispose()
                        fsImgItem = Nothing
                    End If
                    ' The item name always ends in ".gif" whatever the source, while the view name
                    ' keeps the source extension: barcode "123" with "a.png" gives "123.gif" and
                    ' "123.png".
                    txtLogoPath.Text = imgName & ".gif"
                    ' The stream stays open in a field because an image made by Image.FromStream
                    ' needs its stream for as long as the image is used; it is closed before the
                    ' next pick or save.
                    Me.fsImgItem = New FileStream(Me.Filepath, FileMode.Open, FileAccess.Read)
                    Me.imgItem.Image = Image.FromStream(Me.fsImgItem)

                    If ViewImage = 1 Then
                        If Not Me.fsDisplay Is Nothing Then
                            fsDisplay.Close()
                            fsDisplay.Dispose()
                            fsDisplay = Nothing
                        End If
                        Me.imgDisplayScreen.Image = Nothing
                        Me.fsDisplay = New FileStream(Me.Filepath, FileMode.Open, FileAccess.Read)
                        txtDisplayScreenPathcc.Text = imgName & extension
                        Me.imgDisplayScreen.Image = Image.FromStream(Me.fsDisplay)
                    End If

                End If
                If ViewImage = 1 And imgType = 2 Then
                    Me.imgDisplayScreen.Image = Nothing
                    If Not Me.fsDisplay Is Nothing Then
                        fsDisplay.Close()
                        fsDisplay.Dispose()
                        fsDisplay = Nothing
                    End If
                    Me.fsDisplay = New FileStream(Me.Filepath, FileMode.Open, FileAccess.Read)
                    txtDisplayScreenPathcc.Text = imgName & extension
                    Me.imgDisplayScreen.Image = Image.FromStream(Me.fsDisplay)

                End If
            Catch ex As Exception
                ' Any failure, such as a file that is not an image, clears Filepath and shows a
                ' message instead of raising.
                Filepath = ""
                Dim frm As New frm_Msg(ChangeMessages("PleaseUseOnlyImageFile"), False, 0)
                frm.ShowDialog()
            End Try
        Else
            ' Cancelling the dialog also leaves Filepath empty, the same as a failed load.
            Filepath = ""
        End If
    End Sub
    ''' <summary>
    ''' Shows a 300 by 219 copy of the file in imgItem and writes the original as GIF into
    ''' destinationFolder under the same file name; a missing file only shows a message.
    ''' </summary>
    Public Sub LoadResizeAndCopyImage(imagePath As String, destinationFolder As String)
        If File.Exists(imagePath) Then

            Using originalImage As Image = Image.FromFile(imagePath)

                ' ResizeImage draws into a new bitmap, so the preview outlives the Using block
                ' that disposes originalImage.
                Dim resizedImage As Image = ResizeImage(originalImage, 300, 219)
                imgItem.Image = resizedImage

                Dim fileName As String = Path.GetFileName(imagePath)
                Dim destinationPath As String = Path.Combine(destinationFolder, fileName)
                ' originalImage is typed Image, so this resolves to the Image overload that writes
                ' GIF, not the path-copy overload.
                SaveImage(originalImage, destinationPath)
            End Using
        Else
            MessageBox.Show("The specified image file does not exist: " & imagePath)
        End If
    End Sub
    ''' <summary>
    ''' Stretches the image to exactly width by height with bicubic sampling and ignores aspect
    ''' ratio; the caller owns the returned bitmap.
    ''' </summary>
    Private Function ResizeImage(image As Image, width As Integer, height As Integer) As Image
        Dim resizedBitmap As New Bitmap(width, height)

        Using g As Graphics = Graphics.FromImage(resizedBitmap)
            g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(image, 0, 0, width, height)
        End Using

        Return resizedBitmap
    End Function

    ''' <summary>
    ''' Creates the target folder when needed and always writes GIF data, whatever extension the
    ''' path has; any error becomes a message box and is not raised.
    ''' </summary>
    Private Sub SaveImage(image As Image, imagePath As String)
        Try
            Dim directoryName As String = Path.GetDirectoryName(imagePath)
            If Not Directory.Exists(directoryName) Then
                Directory.CreateDirectory(directoryName)
            End If

            image.Save(imagePath, Imaging.ImageFormat.Gif)
        Catch ex As Exception
            MessageBox.Show("An error occurred while saving the image: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies SourcePath over DistenationPath. If deleting an existing target fails, previews whose
    ''' name equals the barcode plus ".gif" are cleared on the UI thread through Invoke, and the
    ''' copy is tried again; a second failure propagates.
    ''' </summary>
    Private Sub SaveImage(ByVal SourcePath As String, ByVal DistenationPath As String)
        Dim sImage As String = ""
        sImage = DistenationPath
        Dim sPic As New DirectoryInfo(sImage)
        If Not (File.Exists(sImage)) Then
            File.Copy(SourcePath, DistenationPath, True)
        Else
            Try
                File.Delete(DistenationPath)
                File.Copy(SourcePath, DistenationPath, True)
            Catch ex As Exception
                If txtLogoPath.Text = txtP_Barcode.Text + ".gif" Then
                    imgItem.Invoke(Sub()
                                       imgItem.Image = Nothing
                                       imgItem.ImageLocation = ""
                                       imgItem.Refresh()
                                   End Sub)
                End If
                If txtDisplayScreenPathcc.Text = txtP_Barcode.Text + ".gif" Then
                    imgDisplayScreen.Invoke(Sub()
                                                imgDisplayScreen.Image = Nothing
                                                imgDisplayScreen.ImageLocation = ""
                                                imgDisplayScreen.Refresh()
                                            End Sub)
                End If
                File.Copy(SourcePath, DistenationPath, True)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Clears only the name box and the picture; no file on disk is touched, and txtImageName
    ''' becomes an empty name.
    ''' </summary>
    Private Sub DeleteTheImage(ByVal txtImageName As TextBox, ByVal imgbSelectedImage As PictureBox)
        txtImageName.Text = ""
        imgbSelectedImage.Image = Nothing
    End Sub

#End Region
    Private Sub btnDeleteLogo_Click(sender As Object, e As EventArgs)
        msgResult = MessageBox.Show(ChangeMessages("Areyousureyouwanttodeletetheimage"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        ' Only Yes clears the item image; No leaves both the name and the picture.
        If msgResult = vbYes Then
            Call DeleteTheImage(Me.txtLogoPath, Me.imgItem)
            Dim frm As New frm_Msg(ChangeMessages("DeletedSuccessfully"), False, 0)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub txtP_CurrentQty_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' The check is applied to txtP_CurrentQty directly, not to sender.
        Call numeric_(Me.txtP_CurrentQty, e, ValidType.Number)
    End Sub

    Private Sub txtp_Price3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtp_Price3.KeyPress
        Call numeric_(Me.txtp_Price3, e, ValidType.Dob)
    End Sub


    Private Sub txtProductByBarCode_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Uses sender, so it can serve any text box wired to it.
        Call numeric_(sender, e, ValidType.Number)
    End Sub

    Private Sub txtP_EDesc_TextChanged(sender As Object, e As EventArgs) Handles txtP_EDesc.TextChanged
        ' Mirroring happens only when Opr is 2 and the interface is English; each keystroke
        ' overwrites all three target boxes.
        If Opr = 2 And InterfaceLanguage = InterfaceEnglish Then
            txtItemName.Text = txtP_EDesc.Text
            txtDescriptionItemBalance.Text = txtP_EDesc.Text
            txtSupplierComItemDesc.Text = txtP_EDesc.Text
        End If
    End Sub

    Private Sub txtAddQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAddQty.KeyPress
        ' Accepts digits, minus, dot and backspace; codes 45 and 46 are the same minus and dot, 8
        ' is backspace, and any other key is swallowed by setting Chr(0).
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "-" Or e.KeyChar = "." Or e.KeyChar = Convert.ToChar(45) Or e.KeyChar = Convert.ToChar(46) Or e.KeyChar = Convert.ToChar(8) Then ' allow '0' To '9', '-', '.', backspace
            ' A second minus or a second dot is dropped, so "1.5" can't become "1.5.2"; where the
            ' minus sits is not checked.
            If e.KeyChar = "-" And Me.txtAddQty.Text.IndexOf("-") <> -1 Then e.KeyChar = Chr(0)
            If e.KeyChar = "." And Me.txtAddQty.Text.IndexOf(".") <> -1 Then e.KeyChar = Chr(0)
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>  /// Control Buttons \\ </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        ' ClearComponetns runs after DisableControls and itself calls EnableButtons, so this order
        ' decides the final button state.
        DisableControls()
        ClearComponetns()
        Call Load_TreeProducts()
        ' The first sub-category is selected when the main category has any; an empty list (a
        ' main category without sub-categories) is left empty. Cancel does the same reset without
        ' this selection.
        If Me.cmbSubCatName.Items.Count > 0 Then Me.cmbSubCatName.SelectedIndex = 0
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs)
        DisableControls()
        ClearComponetns()
        ' Same reset as Refresh, but no sub-category is selected afterwards.
        Call Load_TreeProducts()
    End Sub

    Private Sub btnDisplayScreen_Click(sender As Object, e As EventArgs)
        ' imgType must be set before ReadImage because that method picks its branch from it; 2
        ' fills only the display preview.
        imgType = 2
        ReadImage(txtDisplayScreenPathcc, imgDisplayScreen)

    End Sub

    Private Sub btnDeleteDisplayScreenImage_Click(sender As Object, e As EventArgs)

        ' The prompt text is chosen here from InterfaceLanguage rather than through
        ' ChangeMessages.
        If InterfaceLanguage = InterfaceArabic Then
            msgResult = MessageBox.Show("هل أنت متأكد من الحذف ؟", "حذف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            msgResult = MessageBox.Show("Are you sure you want to delete the image ? ", "Delete ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If

        If msgResult = vbYes Then
            Call DeleteTheImage(Me.txtDisplayScreenPathcc, Me.imgDisplayScreen)
            Dim frm As New frm_Msg(ChangeMessages("DeletedSuccessfully"), False, 0)
            frm.ShowDialog()
        End If
    End Sub

End Class
