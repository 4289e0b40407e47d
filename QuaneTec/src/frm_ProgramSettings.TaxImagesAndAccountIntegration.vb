' Keeps the settings form's options for the black list, tax transfer, sale-screen button preview,
' product image upload and account integration. Each save goes through
' POSBuissnes.programsettings.SaveSetting. Every save is keyed by the value selected in cmdPoints,
' together with CompID and LocalBranchNo. loadImageBtn builds a preview button and price label
' from the stored sizes and colors, and then sets the three scroll bars. Those scroll bars then
' change the preview live: HScrollBar1 rescales the image through SetButtonImageTopRight and
' ResizeImage, and HScrollBar2 and HScrollBar3 change the font sizes. The upload sends the item
' images one by one and stops at the first failed transfer.
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports CrystalDecisions
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing

Partial Public Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the input first, then writes keys 241 and 242, then the dependent keys 244 and 245,
    ''' and writes DelKind under 243 last. For example, with RB_DelAouto checked, CmbAouto at index
    ''' 2 and period "30", it saves 244=2, 245="30" and 243=0. With auto unchecked and CmbBlack at
    ''' index 1, it saves 244="-1", 245="-1" and 243=1.
    ''' </summary>
    Private Sub btn_SaveBlack_Click(sender As Object, e As EventArgs) Handles btn_SaveBlack.Click
        Dim DelKind As Integer = -1
        ' Val reads only the leading numeric part, so empty or non-numeric text gives 0 and is
        ' rejected. "999" is refused and "1000" passes.
        If Val(txtStartBlack.Text) < 1000 Then
            Dim frm_Msg As New frm_Msg(ChangeMessages("PleaseEnterStartBlack"), False, 0)
            frm_Msg.ShowDialog()
        Else

            ' A period is required only for auto deletion with the third auto type. In every other
            ' case the period text is ignored and "-1" is stored instead.
            If TxtPeriodOldest.Text.Trim = "" And CmbAouto.SelectedIndex = 2 And RB_DelAouto.Checked = True Then
                Dim frm_Msg As New frm_Msg(ChangeMessages("PlzEnterPeriod"), False, 0)
                frm_Msg.ShowDialog()

                Exit Sub
            Else

                ' cmdPoints must have a selected item, because SelectedValue.ToString is called on
                ' it before every save.
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CmbBlack.SelectedIndex, "241", "black", CompID, LocalBranchNo)
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, txtStartBlack.Text, "242", "BlackStart", CompID, LocalBranchNo)

                ' DelKind ends as 0 whenever RB_DelAouto is checked. It ends as 1 when auto is
                ' unchecked and CmbBlack is not at index 0, and otherwise stays -1.
                If CmbBlack.SelectedIndex = 0 Then DelKind = -1
                If RB_DelAouto.Checked = True Then
                    DelKind = 0

                    POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CmbAouto.SelectedIndex, "244", "DelBlackAoutoType", CompID, LocalBranchNo)


                    If CmbAouto.SelectedIndex = 2 Then
                        POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, TxtPeriodOldest.Text.Trim, "245", "DelBlackAoutoTypeOldest", CompID, LocalBranchNo)
                    Else
                        POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, "-1", "245", "DelBlackAoutoTypeOldest", CompID, LocalBranchNo)
                    End If
                Else
                    If CmbBlack.SelectedIndex <> 0 Then DelKind = 1
                    POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, "-1", "245", "DelBlackAoutoTypeOldest", CompID, LocalBranchNo)
                End If
                ' Writing "-1" here overwrites any auto type left from an earlier save once auto
                ' deletion is turned off.
                If RB_DelAouto.Checked <> True Then
                    POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, "-1", "244", "DelBlackAoutoType", CompID, LocalBranchNo)
                End If
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, DelKind, "243", "DelBlack", CompID, LocalBranchNo)

                ' Each save shows its success message in the current interface language.
                If InterfaceLanguage = InterfaceArabic Then
                    Dim frm_Msg As New frm_Msg("تمت عمليه التعديل بنجاح", False, 0)
                    frm_Msg.ShowDialog()
                Else

                    Dim frm_Msg As New frm_Msg("Updated Successfully", False, 0)
                    frm_Msg.ShowDialog()
                End If


            End If

        End If
    End Sub

    ''' <summary>
    ''' Index 0 resets the deletion options: it clears both radio buttons, sets the period to "0",
    ''' and hides the period box and the auto type combo.
    ''' </summary>
    Private Sub CmbBlack_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBlack.SelectionChangeCommitted
        If CmbBlack.SelectedIndex = 0 Then
            RB_DelAouto.Checked = False
            RB_DelManual.Checked = False
            TxtPeriodOldest.Text = CStr(0)
            TxtPeriodOldest.Visible = False
            CmbAouto.Visible = False
        ElseIf CmbBlack.SelectedIndex = 2 Then

        End If
    End Sub
    ''' <summary>
    ''' Shows the auto type combo. The period box shows too when its numeric value is above -1,
    ''' which includes the "0" set by CmbBlack index 0.
    ''' </summary>
    Private Sub Chk_Aouto_CheckedChanged(sender As Object, e As EventArgs) Handles RB_DelAouto.CheckedChanged
        CmbAouto.Visible = True
        If Val(TxtPeriodOldest.Text) > "-1" Then TxtPeriodOldest.Visible = True
    End Sub

    ''' <summary>
    ''' Shows the period box only for the third auto type, the same case where btn_SaveBlack_Click
    ''' requires a period.
    ''' </summary>
    Private Sub CmbAouto_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbAouto.SelectionChangeCommitted
        If CmbAouto.SelectedIndex = 2 Then
            TxtPeriodOldest.Visible = True
        Else
            TxtPeriodOldest.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Choosing manual deletion hides both auto-only controls.
    ''' </summary>
    Private Sub Chk_Manual_CheckedChanged(sender As Object, e As EventArgs) Handles RB_DelManual.CheckedChanged

        CmbAouto.Visible = False
        TxtPeriodOldest.Visible = False
    End Sub

    ''' <summary>
    ''' Stores the current state of btnTaxTransfer under key 246 with its setting name, then
    ''' confirms the save.
    ''' </summary>
    Private Sub btn_SaveTransTax_Click(sender As Object, e As EventArgs) Handles btn_SaveTransTax.Click

        POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, btnTaxTransfer.IsToggled, "246", "TransferInvoivesToTax", CompID, LocalBranchNo)
        If InterfaceLanguage = InterfaceArabic Then
            Dim frm_Msg As New frm_Msg("تمت عمليه التعديل بنجاح", False, 0)
            frm_Msg.ShowDialog()
        Else
            Dim frm_Msg As New frm_Msg("Updated Successfully", False, 0)
            frm_Msg.ShowDialog()
        End If

    End Sub


    Private Sub CB_Address_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Address.CheckedChanged

    End Sub

    Private Sub integrationTab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles integrationTab.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Resizes the preview image to a square of the scroll value; a value of 48 gives a 48-by-48
    ''' image and the label "48*48". The file is looked up under the current working directory. If
    ''' it is missing, a message shows on every scroll event.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        If System.IO.File.Exists(System.IO.Directory.GetCurrentDirectory & "\Images\Approve.png") Then


            SetButtonImageTopRight(btnGroubButton, System.IO.Directory.GetCurrentDirectory & "\Images\Approve.png", HScrollBar1.Value, HScrollBar1.Value)
            lblImgDim.Text = HScrollBar1.Value.ToString & "*" & HScrollBar1.Value.ToString
        Else
            Dim frm_Msg As New frm_Msg("File not exists at current path ...\Images\Approve.png", False, 0)
            frm_Msg.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Builds the sample group button and price label on TabP_TabColors. Image, text and price
    ''' sizes come from arrSetting entries 257 to 259, and the colors from entries 93, 64 and 65. It
    ''' then sets the scroll bars and their labels, so the stored values must lie inside each scroll
    ''' bar's Minimum to Maximum range.
    ''' </summary>
    Private Sub loadImageBtn()
        btnGroubButton.TabStop = False
        ImgDim = Val(arrSetting(257))
        TxtDim = Val(arrSetting(258))
        PriceDim = Val(arrSetting(259))

        ' Platform stays empty, so the 110-by-110 button size is the branch taken.
        Dim Platform As String
        Platform = ""
        btnGroubButton.FlatStyle = FlatStyle.Flat
        btnGroubButton.FlatAppearance.BorderSize = 0
        btnGroubButton.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        ' Any error while loading or resizing the image is swallowed, so the rest of the preview
        ' is still built without an image.
        Try


            If System.IO.File.Exists(System.IO.Directory.GetCurrentDirectory & "\Images\Approve.png") Then
                ' ResizeImage draws into a new bitmap, so the button keeps an image separate from
                ' the file. Disposing the loaded image then releases the lock that Image.FromFile
                ' holds on the file.
                Using bmp As System.Drawing.Image = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "\Images\Approve.png")
                    Dim bmp1 As System.Drawing.Image = ResizeImage(bmp, ImgDim, ImgDim)
                    btnGroubButton.Image = bmp1
                End Using

            Else
                Dim frm_Msg As New frm_Msg("File not exists at current path ...\Images\Approve.png", False, 0)
                frm_Msg.ShowDialog()

            End If
        Catch ex As Exception

        End Try
        btnGroubButton.UseVisualStyleBackColor = True

        btnGroubButton.Font = New Font("Arial", TxtDim, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Colors are stored as ARGB integers, and Color.FromArgb turns them back into colors.
        btnGroubButton.ForeColor = System.Drawing.Color.FromArgb(CType(Val(arrSetting(93)).ToString, Integer))
        btnGroubButton.Name = "btn1000001"
        If Platform = "tablet" Then
            btnGroubButton.Size = New System.Drawing.Size(75, 75)
        Else
            btnGroubButton.Size = New System.Drawing.Size(110, 110)
        End If

        btnGroubButton.Text = "4 WHOLE CHICKEN WINGS DINNERS"
        btnGroubButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnGroubButton.UseVisualStyleBackColor = True
        lblNameOfGroup.Font = New System.Drawing.Font("Arial", PriceDim, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        If Platform = "tablet" Then
            lblNameOfGroup.Size = New System.Drawing.Size(75, 18)
        Else
            lblNameOfGroup.Size = New System.Drawing.Size(75, 18)
        End If

        lblNameOfGroup.TabIndex = 36
        lblNameOfGroup.Name = "lbl1000001"

        lblNameOfGroup.Text = ("7.99").ToString(FormatDecimals)
        lblNameOfGroup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        lblNameOfGroup.AutoSize = True

        Dim btnLeft As Short = 143
        Dim btnTop As Short = 293
        Dim btnCount As Short = 1

        ' With 143 - 100 * 1 = 43, the button and the label both start at (43, 293), so the label
        ' overlaps the button.
        btnGroubButton.Location = New System.Drawing.Point(btnLeft - (100 * btnCount), btnTop)
        lblNameOfGroup.Location = New System.Drawing.Point(btnLeft - (100 * btnCount), btnTop)

        ' The label is added before the button, so it needs BringToFront to sit above the button.
        TabP_TabColors.Controls.Add(lblNameOfGroup)
        TabP_TabColors.Controls.Add(btnGroubButton)
        lblNameOfGroup.BackColor = System.Drawing.Color.FromArgb(CType(arrSetting(64).ToString, Integer))

        lblNameOfGroup.BringToFront()
        lblNameOfGroup.BringToFront()
        lblNameOfGroup.Refresh()
        lblNameOfGroup.ForeColor = Color.FromArgb(CType(arrSetting(65).ToString, Integer))

        btnGroubButton.FlatAppearance.BorderSize = 2

        btnGroubButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft

        btnGroubButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        ' Setting Value in code does not raise Scroll, so the preview is not rebuilt here. The
        ' scroll bars just start from the stored sizes.
        HScrollBar1.Value = ImgDim
        HScrollBar2.Value = TxtDim
        HScrollBar3.Value = PriceDim


        lblImgDim.Text = HScrollBar1.Value.ToString & "*" & HScrollBar1.Value.ToString
        lblTxtDim.Text = HScrollBar2.Value.ToString
        lblPriceDim.Text = HScrollBar3.Value.ToString
    End Sub
    ''' <summary>
    ''' Stretches the whole source image onto a width-by-height bitmap without keeping its aspect
    ''' ratio, so a 200-by-100 image drawn at 48-by-48 is squashed. Width and height must be
    ''' positive, or the Bitmap constructor throws. The caller owns the returned bitmap.
    ''' </summary>
    Private Function ResizeImage(ByVal img As System.Drawing.Image, ByVal width As Integer, ByVal height As Integer) As System.Drawing.Image
        'resize image
        Dim destRect As New Rectangle(0, 0, width, height)
        Dim destImage As New Bitmap(width, height)

        ' Copies the source DPI so the result is not scaled again when drawn.
        destImage.SetResolution(img.HorizontalResolution, img.VerticalResolution)

        Using gr = Drawing.Graphics.FromImage(destImage)
            ' SourceCopy replaces the destination pixels, including their alpha, rather than
            ' blending them with the blank bitmap.
            gr.CompositingMode = CompositingMode.SourceCopy
            gr.CompositingQuality = CompositingQuality.HighQuality
            gr.InterpolationMode = InterpolationMode.HighQualityBicubic
            gr.SmoothingMode = SmoothingMode.HighQuality
            gr.PixelOffsetMode = PixelOffsetMode.HighQuality

            Using imgAttributes As New ImageAttributes()
                ' Mirroring the edges during sampling stops the bicubic filter from pulling in
                ' transparent pixels, which would leave a faint border.
                imgAttributes.SetWrapMode(WrapMode.TileFlipXY)
                gr.DrawImage(img, destRect, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, imgAttributes)
            End Using
        End Using

        Return CType(destImage, System.Drawing.Image)
    End Function
    ''' <summary>
    ''' Loads and resizes the file image for the button, sets the image to the top left and the text
    ''' to the bottom center. The old image is disposed only after the new one is set, so the button
    ''' never holds a disposed image, and repeated scroll events do not leave undisposed bitmaps
    ''' behind.
    ''' </summary>
    Private Sub SetButtonImageTopRight(ByVal btn As Button, imagePath As String, maxWidth As Integer, maxHeight As Integer)
        Using bmp As System.Drawing.Image = System.Drawing.Image.FromFile(imagePath)
            Dim bmp1 As System.Drawing.Image = ResizeImage(bmp, maxWidth, maxHeight)
            Dim oldImage As System.Drawing.Image = btn.Image
            btn.Image = bmp1
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End Using
        btn.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        btn.TextAlign = System.Drawing.ContentAlignment.BottomCenter

    End Sub


    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles lblPriceDim.Click

    End Sub

    ''' <summary>
    ''' The text font size in points follows the scroll value, and the label shows that number.
    ''' </summary>
    Private Sub HScrollBar2_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar2.Scroll
        btnGroubButton.Font = New Font("Arial", HScrollBar2.Value, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTxtDim.Text = HScrollBar2.Value.ToString
    End Sub

    ''' <summary>
    ''' Same pattern for the price label's font size.
    ''' </summary>
    Private Sub HScrollBar3_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar3.Scroll
        lblNameOfGroup.Font = New Font("Arial", HScrollBar3.Value, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblPriceDim.Text = HScrollBar3.Value.ToString
    End Sub

    ''' <summary>
    ''' Needs a branch row whose CompNote and BranchNote are not empty, plus all three FTP fields.
    ''' It then uploads every top-level jpg, png, bmp or gif in Images\Products\items. At the first
    ''' failed transfer it reports and stops, and the files already sent stay on the server. An
    ''' empty folder still reports success.
    ''' </summary>
    Private Sub BtnTransfer_Click(sender As Object, e As EventArgs) Handles BtnTransfer.Click
        Dim imgPath As String
        Dim CompNote As String = ""
        Dim BranchNote As String = ""

        Dim dtBranchs = POSBuissnes.Branchs.GetBranchsInformations_ByID(LocalBranchNo, CompID)
        If dtBranchs.Rows.Count <> 0 AndAlso dtBranchs.Rows(0)("CompNote") <> "" AndAlso dtBranchs.Rows(0)("BranchNote") <> "" Then
            CompNote = dtBranchs.Rows(0)("CompNote")
            BranchNote = dtBranchs.Rows(0)("BranchNote")
        Else
            Dim frm_Msg As New frm_Msg(SharedFunction.ChangeMessages("BranchNotDefined"), False, 0)
            frm_Msg.ShowDialog()
            Exit Sub
        End If
        If TxtFtpUserName.Text = "" Or txtFtpURL.Text = "" Or TxtFtpPwd.Text = "" Then
            Dim frm_Msg As New frm_Msg(SharedFunction.ChangeMessages("PlzEnterPwd"), False, 0)
            frm_Msg.ShowDialog()
            Exit Sub
        End If
        imgPath = mypath.FullName & "\Images\Products\items"
        ' GetFiles takes only one pattern, so it lists every file and the extensions are then
        ' filtered without regard to case. A missing folder makes GetFiles throw.
        Dim files As String() = Directory.GetFiles(imgPath,
                                          "*.*",
                                          SearchOption.TopDirectoryOnly).Where(Function(f) f.EndsWith(".jpg", StringComparison.OrdinalIgnoreCase) _
                                          OrElse f.EndsWith(".png", StringComparison.OrdinalIgnoreCase) OrElse f.EndsWith(".bmp", StringComparison.OrdinalIgnoreCase) OrElse f.EndsWith(".gif", StringComparison.OrdinalIgnoreCase)).ToArray()

        For Each file As String In files

            Dim FileName As String = Path.GetFileName(file)
            Dim TransferStatus As Boolean = True


            TransferStatus = POSBuissnes.Product.TransferImageToServer(file, BranchNote, CompNote, FileName, TxtFtpUserName.Text, txtFtpURL.Text, TxtFtpPwd.Text, txtPathTransfer.Text)

            If TransferStatus = False Then
                Dim frm_Msg As New frm_Msg(SharedFunction.ChangeMessages("Notransferofalldata"), False, 0)
                frm_Msg.ShowDialog()
                Exit Sub
            End If
        Next
        Dim frm_Msg2 As New frm_Msg(SharedFunction.ChangeMessages("TransSuccesed"), False, 0)
        frm_Msg2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Automatic customer points are only available while sales points are active. Turning sales
    ''' points off also clears the automatic option.
    ''' </summary>
    Private Sub CB_ActiveSalesPoints_CheckedChanged(sender As Object, e As EventArgs) Handles CB_ActiveSalesPoints.CheckedChanged
        If CB_ActiveSalesPoints.Checked Then
            CB_AutoPointCust.Enabled = True
        Else
            CB_AutoPointCust.Enabled = False
            CB_AutoPointCust.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Saves key 246 as soon as the toggle is clicked and shows no message, passing DBNull.Value
    ''' where btn_SaveTransTax_Click passes a name.
    ''' </summary>
    Private Sub btnTaxTransfer_Click(sender As Object, e As EventArgs) Handles btnTaxTransfer.Click
        POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, btnTaxTransfer.IsToggled, "246", DBNull.Value, CompID, LocalBranchNo)
    End Sub

    ''' <summary>
    ''' The customized option shows only for the second A4 print type, the same rule hideGroups
    ''' applies.
    ''' </summary>
    Private Sub cmbA4Print_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbA4Print.SelectedIndexChanged
        If cmbA4Print.SelectedIndex = 1 Then
            cb_Customized.Visible = True
        Else
            cb_Customized.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows each sale-screen image of the Images folder in the picture box beside its button.
    ''' </summary>
    Private Sub FillAllImage()
        Dim images As New Dictionary(Of Button, String) From {
            {btnOpenImage, "Logo.png"}, {btnBottomLogo, "BottomLogoOfPage.png"}, {btnFlavors, "Flavors.png"},
            {btnHold, "Hold.png"}, {btnSearchAboutItemByName, "Search.png"}, {btnOpenCash, "CashDrawer.png"},
            {btnItemOfGroupPNL, "ItemOfGroup.png"}, {btnPrintLastInvoice, "Printer.png"}, {btnCloseAuto, "CloseAutoCash.png"},
            {btnLoginPage, "login.png"}}
        For Each pair In images
            Dim file As String = System.IO.Path.Combine(mypath.FullName, "Images", pair.Value)
            ' Pairs each button with the picture box on TabP_TabImage whose Top is closest to its
            ' own. For example, a button at Top 120 with boxes at 40, 118 and 200 gets the box at
            ' 118.
            Dim box As PictureBox = TabP_TabImage.Controls.OfType(Of PictureBox)().OrderBy(Function(p) Math.Abs(p.Top - pair.Key.Top)).FirstOrDefault()
            If box Is Nothing Then Continue For
            box.SizeMode = PictureBoxSizeMode.Zoom
            ' A missing file clears the box. A loaded file stays locked while its image is
            ' displayed, because Image.FromFile keeps the file open.
            box.Image = If(System.IO.File.Exists(file), System.Drawing.Image.FromFile(file), Nothing)
        Next
    End Sub

    ''' <summary>
    ''' The customized-A4 box shows only while the A4 print type is the second one.
    ''' </summary>
    Private Sub hideGroups()
        cb_Customized.Visible = (cmbA4Print.SelectedIndex = 1)
    End Sub

    ''' <summary>
    ''' Fills the account boxes from the branch's AccountIntegration row.
    ''' </summary>
    Private Sub FillAccountIntegration()
        ' Only the first row is read. If the result is Nothing or has no rows, the text boxes keep
        ' their current values.
        Dim dt As DataTable = POSBuissnes.programsettings.FillAccountIntegration()
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = dt.Rows(0)
        txtBoxAccount.Text = row("BoxAccount").ToString
        txtSalesAccount.Text = row("SalesAccount").ToString
        txtReturnSalesAccount.Text = row("ReturnSalesAccount").ToString
        txtPurchasesAccount.Text = row("PurchasesAccount").ToString
        txtReturnPurchasesAccount.Text = row("ReturnPurchasesAccount").ToString
        txtTaxAccount.Text = row("TaxAccount").ToString
    End Sub

    ''' <summary>
    ''' The image size caption, its value label and its scroll bar are shown or hidden together.
    ''' </summary>
    Private Sub ShowHideImgSize(ByVal bShow As Boolean)
        lbl_ImgSize.Visible = bShow
        lblImgDim.Visible = bShow
        HScrollBar1.Visible = bShow
    End Sub

    ''' <summary>
    ''' Removes the page from integrationTab's TabPages, so it no longer appears as a tab.
    ''' </summary>
    Private Sub HideTabPage(ByVal tabPage As TabPage)
        integrationTab.TabPages.Remove(tabPage)
    End Sub

End Class
