Partial Public Class frm_ProgramSettings
    ''' <summary>
    ''' Each image button replaces its sale-screen image in the Images folder (the names that
    ''' FillAllImage shows), then the previews are read again. The previews are released first,
    ''' since an image read from a file keeps that file open.
    ''' </summary>
    Private Sub ImageButton_Click(sender As Object, e As EventArgs) Handles btnOpenImage.Click, btnBottomLogo.Click, btnFlavors.Click, btnHold.Click, btnSearchAboutItemByName.Click, btnOpenCash.Click, btnItemOfGroupPNL.Click, btnPrintLastInvoice.Click, btnCloseAuto.Click, btnLoginPage.Click
        Dim names As New Dictionary(Of Object, String) From {
            {btnOpenImage, "Logo.png"}, {btnBottomLogo, "BottomLogoOfPage.png"}, {btnFlavors, "Flavors.png"},
            {btnHold, "Hold.png"}, {btnSearchAboutItemByName, "Search.png"}, {btnOpenCash, "CashDrawer.png"},
            {btnItemOfGroupPNL, "ItemOfGroup.png"}, {btnPrintLastInvoice, "Printer.png"}, {btnCloseAuto, "CloseAutoCash.png"},
            {btnLoginPage, "login.png"}}
        Using dlg As New OpenFileDialog
            dlg.Filter = "Images|*.png;*.jpg;*.jpeg;*.bmp;*.gif|All Files|*.*"
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            For Each box In TabP_TabImage.Controls.OfType(Of PictureBox)()
                If box.Image IsNot Nothing Then box.Image.Dispose()
                box.Image = Nothing
            Next
            System.IO.Directory.CreateDirectory(System.IO.Path.Combine(mypath.FullName, "Images"))
            System.IO.File.Copy(dlg.FileName, System.IO.Path.Combine(mypath.FullName, "Images", names(sender)), True)
        End Using
        FillAllImage()
    End Sub

    Private Sub btnOpenPath_Click(sender As Object, e As EventArgs) Handles btnOpenPath.Click
        Using dlg As New FolderBrowserDialog
            If dlg.ShowDialog() = DialogResult.OK Then txtBackupPath.Text = dlg.SelectedPath
        End Using
    End Sub
End Class
