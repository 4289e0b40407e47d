Partial Public Class frm_ProgramSettings
    ''' <summary>
    ''' Each image button picks the image for its sale-screen image (the names that FillAllImage
    ''' shows) and previews it; Save image writes the picked images to the Images folder.
    ''' </summary>
    Private Sub ImageButton_Click(sender As Object, e As EventArgs) Handles btnOpenImage.Click, btnBottomLogo.Click, btnFlavors.Click, btnHold.Click, btnSearchAboutItemByName.Click, btnOpenCash.Click, btnItemOfGroupPNL.Click, btnPrintLastInvoice.Click, btnCloseAuto.Click, btnLoginPage.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif|All Files|*.*"
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            pickedImages(ImageFiles()(sender)) = dlg.FileName
            Dim box As PictureBox = TabP_TabImage.Controls.OfType(Of PictureBox)().OrderBy(Function(p) Math.Abs(p.Top - CType(sender, Button).Top)).FirstOrDefault()
            If box Is Nothing Then Exit Sub
            If box.Image IsNot Nothing Then box.Image.Dispose()
            Using picked = System.Drawing.Image.FromFile(dlg.FileName)
                box.Image = New Bitmap(picked)
            End Using
        End Using
    End Sub

    Private Sub btnOpenPath_Click(sender As Object, e As EventArgs) Handles btnOpenPath.Click
        Using dlg As New FolderBrowserDialog
            If dlg.ShowDialog() = DialogResult.OK Then txtBackupPath.Text = System.IO.Path.Combine(dlg.SelectedPath, My.Settings.dbName & ".bak")
        End Using
    End Sub
End Class
Partial Public Class frm_ProgramSettings
    ''' <summary>The image file that each image button replaces (the names FillAllImage shows).</summary>
    Private Function ImageFiles() As Dictionary(Of Button, String)
        Return New Dictionary(Of Button, String) From {
            {btnOpenImage, "Logo.png"}, {btnBottomLogo, "BottomLogoOfPage.png"}, {btnFlavors, "Flavors.png"},
            {btnHold, "Hold.png"}, {btnSearchAboutItemByName, "Search.png"}, {btnOpenCash, "CashDrawer.png"},
            {btnItemOfGroupPNL, "ItemOfGroup.png"}, {btnPrintLastInvoice, "Printer.png"}, {btnCloseAuto, "CloseAutoCash.png"},
            {btnLoginPage, "login.png"}}
    End Function

    ''' <summary>
    ''' Deletes the images of the given buttons from the Images folder, so the sale screen shows its
    ''' own look again; the previews are released first (an image read from a file keeps it open).
    ''' </summary>
    Private Sub DeleteImages(ParamArray buttons As Button())
        For Each box In TabP_TabImage.Controls.OfType(Of PictureBox)()
            If box.Image IsNot Nothing Then box.Image.Dispose()
            box.Image = Nothing
        Next
        For Each btn In buttons
            pickedImages.Remove(ImageFiles()(btn))
            Dim file As String = System.IO.Path.Combine(mypath.FullName, "Images", ImageFiles()(btn))
            If System.IO.File.Exists(file) Then System.IO.File.Delete(file)
        Next
        FillAllImage()
    End Sub

    ''' <summary>The sale screen's logo (LogoPanel reads Logo.png).</summary>
    Private Sub btn_DeleteImage_Click(sender As Object, e As EventArgs) Handles btn_DeleteImage.Click
        DeleteImages(btnOpenImage)
    End Sub

    ''' <summary>The products panel's background (itemOfGroupPNL reads ItemOfGroup.png).</summary>
    Private Sub btn_DeleteLogoProductPanel_Click(sender As Object, e As EventArgs) Handles btn_DeleteLogoProductPanel.Click
        DeleteImages(btnItemOfGroupPNL)
    End Sub

    ''' <summary>Every image back to the sale screen's own look.</summary>
    Private Sub btn_Default1_Click(sender As Object, e As EventArgs) Handles btn_Default1.Click
        DeleteImages(ImageFiles().Keys.ToArray())
    End Sub

    ''' <summary>The images picked since the last save: file name in Images, picked file.</summary>
    Private ReadOnly pickedImages As New Dictionary(Of String, String)

    ''' <summary>
    ''' Copies each picked image over its file in the Images folder, then shows the folder's images
    ''' again; the previews are released first, since an image read from a file keeps it open.
    ''' </summary>
    Private Sub btn_SaveImage_Click(sender As Object, e As EventArgs) Handles btn_SaveImage.Click
        For Each box In TabP_TabImage.Controls.OfType(Of PictureBox)()
            If box.Image IsNot Nothing Then box.Image.Dispose()
            box.Image = Nothing
        Next
        System.IO.Directory.CreateDirectory(System.IO.Path.Combine(mypath.FullName, "Images"))
        For Each pair In pickedImages
            System.IO.File.Copy(pair.Value, System.IO.Path.Combine(mypath.FullName, "Images", pair.Key), True)
        Next
        pickedImages.Clear()
        FillAllImage()
    End Sub
End Class
