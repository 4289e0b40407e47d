' Builds the front office's touch menu: a panel of group buttons and an item panel that is
' refilled with the buttons of one group, of a group's touch groups, or of the items returned for
' an alter id. Each group button carries its group id in Name. The touch-group handler copies that
' id into ButtonGroupID, which CreateItemOfGroupAndAddToPanel also reads. Every item button is
' named "btn" plus the product id and wired to DynamicButtonItems_Click. The item listings take
' the device type from the first line of Tos.txt, choose price labels from TypePrice,
' PricesOfItemPreTax and ReplaceP1P2, and read colours and font sizes from arrSetting.
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.IO
Imports System.IO.Ports
Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''For List Menu

    ''' <summary>
    ''' One button per visible group, right to left, six to a row; a click lists the group's items
    ''' (DynamicButtonGroup_Click); a touch-group (combo) group's click lists its touch groups' items.
    ''' </summary>
    Private Sub CreateGroupAndAddToPanel()
        ' The whole group panel is rebuilt on each call: it is cleared first, so buttons and
        ' labels from an earlier call never pile up.
        Dim resTable As DataTable = POSBuissnes.Rest.dtGetGroupOfItems(LocalBranchNo, CompID)
        groupItemPNL.Controls.Clear()
        For i = 0 To resTable.Rows.Count - 1
            Dim n As New Button
            ' A group with no image file name keeps the default button look. A named file that is
            ' missing or unreadable is caught and also falls back to the Standard style.
            If resTable.Rows(i)("Sub_Cat_Image").ToString.Length > 0 Then
                Try
                    n.BackgroundImage = Image.FromFile(mypath.FullName + "\Images\" & resTable.Rows(i)("Sub_Cat_Image"))
                    n.BackgroundImageLayout = ImageLayout.Stretch
                    n.FlatStyle = FlatStyle.Flat
                Catch
                    n.FlatStyle = FlatStyle.Standard
                End Try
            End If
            n.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular)
            ' The group id stored in Name is what DynamicButtonComboGroup_Click reads back as
            ' ButtonGroupID.
            n.Name = resTable.Rows(i)("Sub_Cat_ID")
            n.Size = New System.Drawing.Size(75, 61)
            n.UseVisualStyleBackColor = True
            ' The grid fills from right to left, six per row, 95 px apart and 85 px per row. For
            ' example, i = 7 gives column 7 Mod 6 = 1, so x = 475 - 95 = 380, and row 7 \ 6 = 1,
            ' so y = 5 + 85 = 90.
            n.Location = New System.Drawing.Point(475 - 95 * (i Mod 6), 5 + 85 * (i \ 6))
            Dim lb As New Label
            lb.Font = n.Font
            lb.Name = "lbl" & resTable.Rows(i)("Sub_Cat_ID")
            lb.Size = New System.Drawing.Size(75, 18)
            lb.TextAlign = ContentAlignment.MiddleCenter
            ' The setting text is converted to an Integer ARGB value for the label colours.
            lb.BackColor = Color.FromArgb(arrSetting(63).ToString)
            lb.ForeColor = Color.FromArgb(arrSetting(68).ToString)
            lb.Text = resTable.Rows(i)(If(InterfaceLanguage = InterfaceArabic, "Sub_Cat_ADesc", "Sub_Cat_EDesc")).ToString
            ' The label sits directly under its 61 px high button, sharing its left edge.
            lb.Location = New System.Drawing.Point(n.Left, n.Top + 61)
            ' IsCombo picks the handler: plain groups list their own items, while combo groups
            ' list the items of their touch groups.
            If Not resTable.Rows(i)("IsCombo") Then
                AddHandler n.Click, AddressOf DynamicButtonGroup_Click
            Else
                AddHandler n.Click, AddressOf DynamicButtonComboGroup_Click
            End If
            groupItemPNL.Controls.Add(n)
            groupItemPNL.Controls.Add(lb)
        Next
        ComboNameForFlaver = ""
    End Sub

    ''' <summary>
    ''' The items put in the group's touch groups (frm_ShortcutItems), in their order, one button
    ''' each that adds the item as its group's item button does.
    ''' </summary>
    Private Sub DynamicButtonComboGroup_Click(sender As Object, e As EventArgs)
        ' Both the panel fill here and a later CreateItemOfGroupAndAddToPanel call rely on this
        ' shared group id.
        ButtonGroupID = CType(sender, Button).Name
        oReset = New POSBuissnes.Rest
        itemOfGroupPNL.Controls.Clear()
        ' i counts across all touch groups, so their items form one continuous grid instead of
        ' restarting for each touch group.
        Dim i As Integer = 0
        ' The data layer hands back one shared table, so the touch groups are copied before their items are read.
        For Each combo As DataRow In oReset.dtGetItemsOfCombo(ButtonGroupID).Copy.Rows
            For Each item As DataRow In oReset.dtGetItemsInformationOfCombo(combo("Combo_Id")).Copy.Rows
                ' The layout is a fixed five per row, independent of NoOfItemsPerLine and Tos.txt.
                ' For example, i = 6 gives column 1 and row 1: x = panel width - 135 - 110, y = 3
                ' + 80 = 83. No P_IsVisible filter is applied here.
                Dim b As New Button With {.Name = "btn" & item("P_ID"), .Size = New System.Drawing.Size(105, 75), .TabStop = False,
                    .Text = item(If(InterfaceLanguage = InterfaceArabic, "P_ADesc", "P_EDesc")).ToString,
                    .Location = New System.Drawing.Point(itemOfGroupPNL.Width - 135 - 110 * (i Mod 5), 3 + 80 * (i \ 5))}
                AddHandler b.Click, AddressOf DynamicButtonItems_Click
                itemOfGroupPNL.Controls.Add(b)
                i += 1
            Next
        Next
        ' Focus goes back to the barcode box so that scanner input keeps working after a touch.
        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' Lists the visible items of the group in ButtonGroupID. Each visible item gets a button
    ''' (image, caption, quantity tag) and a price label, laid out in rows of NoOfItemsPerLine from
    ''' the right edge.
    ''' </summary>
    Private Sub CreateItemOfGroupAndAddToPanel()
        itemOfGroupPNL.VerticalScroll.Visible = False
        Dim myItems As New DataTable
        ' The first line of Tos.txt in the current directory selects tablet sizing when it equals
        ' "tablet". The file must exist, or the StreamReader constructor throws.
        Dim objReader As New System.IO.StreamReader(IO.Directory.GetCurrentDirectory + "\Tos.txt")
        Dim ten As String = objReader.ReadLine
        objReader.Close()
        Dim dt As New DataTable
        ' A failed offer lookup is ignored and leaves dt as the empty table, so TypePrice stays as
        ' it was.
        Try
            dt = POSBuissnes.Offer.SelectActiveSaleOffer(CompID, LocalBranchNo)
        Catch ex As Exception

        End Try
        ' Any active sale offer switches the shared TypePrice to 2. Without one, TypePrice keeps
        ' whatever value it already had; it is not reset here.
        If dt.Rows.Count > 0 Then
            TypePrice = 2
        End If

        oReset = New POSBuissnes.Rest()
        myItems = oReset.dtGetItemsOfGroup(ButtonGroupID, TypePrice, ReplaceP1P2, Gifts_Valus, variables.IsVisibleInPurchases, CompID, LocalBranchNo)
        ' The purchases-visibility flag applies to this one query only and is cleared right after
        ' it.
        variables.IsVisibleInPurchases = False
        Dim sizeWidth As Integer = (itemOfGroupPNL.Size.Width) - 135
        Dim sizeHight As Integer = 3
        Dim j As Integer = 0
        ' The column count is capped at five. It must also be at least 1, because i is divided by
        ' it for the row. CreateItemOfAlterAndAddToPanel does not cap it and uses the value as
        ' left here.
        If NoOfItemsPerLine > 5 Then
            NoOfItemsPerLine = 5
        End If

        itemOfGroupPNL.Controls.Clear()
        ' Under late binding, a non-zero row count is treated as True.
        If myItems.Rows.Count Then

            ' i counts only visible rows, starting at 0, and gives the row as i \
            ' NoOfItemsPerLine. j is the column, which wraps to 0 once it reaches
            ' NoOfItemsPerLine. Both advance only for visible rows, so they stay in step.
            Dim i As Integer = -1
            For u As Integer = 0 To myItems.Rows.Count - 1
                If myItems.Rows(u).Item("P_IsVisible") Then


                    i += 1

                    If j = NoOfItemsPerLine Then
                        j = 0
                    End If

                    Dim btnsaleOffer As New Button
                    btnsaleOffer.TabStop = False
                    If myItems.Rows(u).Item("P_ImagePath").ToString.Length > 0 Then
                        ' Flat with no border is set ahead of time; a failed image load below puts
                        ' the button back to Standard.
                        btnsaleOffer.FlatStyle = FlatStyle.Flat
                        btnsaleOffer.FlatAppearance.BorderSize = 0
                        btnsaleOffer.TextImageRelation = TextImageRelation.Overlay

                        Try
                            ' GIF files are loaded as the button image. When
                            ' arrSetting(WM_KEYDOWN) is 1, that image is replaced with a square
                            ' copy, sized from arrSetting(WM_KEYUP), pinned to the top-right
                            ' corner.
                            If myItems.Rows(u).Item("P_ImagePath").ToString.ToLower.EndsWith(".gif") Then
                                btnsaleOffer.Image = Image.FromFile(mypath.FullName + "\Images\Products\items\" & myItems.Rows(u).Item("P_ImagePath"))
                                btnsaleOffer.UseVisualStyleBackColor = True

                                If arrSetting(WM_KEYDOWN) = 1 Then

                                    SetButtonImageTopRight(btnsaleOffer, mypath.FullName + "\Images\Products\items\" & myItems.Rows(u).Item("P_ImagePath"), CInt(Val(arrSetting(WM_KEYUP))), CInt(Val(arrSetting(WM_KEYUP))))

                                End If
                            Else
                                ' Other image types are shown at their own size, aligned to the
                                ' top-left, with no resizing.
                                btnsaleOffer.Image = Image.FromFile(mypath.FullName + "\Images\Products\items\" & myItems.Rows(u).Item("P_ImagePath"))
                                btnsaleOffer.ImageAlign = ContentAlignment.TopLeft

                            End If

                        Catch ex As Exception
                            btnsaleOffer.FlatStyle = FlatStyle.Standard
                        End Try

                    Else
                        btnsaleOffer.FlatStyle = FlatStyle.Standard

                    End If
                    btnsaleOffer.ForeColor = Color.FromArgb(Val(arrSetting(93)).ToString)

                    btnsaleOffer.Name = "btn" + myItems.Rows(u).Item("P_ID").ToString
                    If ten = "tablet" Then
                        btnsaleOffer.Size = New Size(75, 75)
                    Else
                        btnsaleOffer.Size = New Size(110, 110)

                    End If

                    btnsaleOffer.Font = New Font("Arial", Val(arrSetting(258)), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    ' The current quantity is kept in Tag as text, in the form "Qnty =" followed
                    ' by the value.
                    btnsaleOffer.Tag = "Qnty =" & myItems.Rows(u).Item("P_Current_Qnty")
                    ' The caption comes from the P_ADesc column whatever the interface language.
                    btnsaleOffer.Text = myItems.Rows(u).Item("P_ADesc")

                    btnsaleOffer.TextAlign = System.Drawing.ContentAlignment.BottomCenter

                    btnsaleOffer.UseVisualStyleBackColor = True


                    Dim lb As New Label
                    lb.Font = New Font("Arial", arrSetting(259), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    If ten = "tablet" Then
                        lb.Size = New Size(75, 18)
                    Else
                        lb.Size = New Size(75, 18)

                    End If

                    lb.TabIndex = 36
                    lb.Name = "lbl" & myItems.Rows(u).Item("P_ID")

                    ' Price label rule: when PricesOfItemPreTax is 1, the column follows TypePrice
                    ' (1 and 4 use P_Price1, 2 uses P_Price2, 3 uses P_Price3). When it is 0,
                    ' SaleProduct is used. Any other combination leaves the label text empty.
                    If PricesOfItemPreTax = 1 And TypePrice = 1 Then
                        lb.Text = Val(myItems.Rows(u).Item("P_Price1")).ToString(FormatDecimals)
                    ElseIf PricesOfItemPreTax = 0 And TypePrice = 1 Then
                        lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString(FormatDecimals)
                    End If
                    If PricesOfItemPreTax = 1 And TypePrice = 2 Then
                        lb.Text = Val(myItems.Rows(u).Item("P_Price2")).ToString(FormatDecimals)
                    ElseIf PricesOfItemPreTax = 0 And TypePrice = 2 Then
                        lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString(FormatDecimals)
                    End If

                    If PricesOfItemPreTax = 1 And TypePrice = 4 Then
                        lb.Text = Val(myItems.Rows(u).Item("P_Price1")).ToString(FormatDecimals)
                    ElseIf PricesOfItemPreTax = 0 And TypePrice = 4 Then
                        lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString(FormatDecimals)
                    End If

                    If ReplaceP1P2 = False Then
                        If PricesOfItemPreTax = 1 And TypePrice = 3 Then
                            lb.Text = Val(myItems.Rows(u).Item("P_Price3")).ToString(FormatDecimals)
                        ElseIf PricesOfItemPreTax = 0 And TypePrice = 3 Then
                            lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString(FormatDecimals)
                        End If
                    Else
                        ' With ReplaceP1P2 on and TypePrice 3, P_Price3 is taken from
                        ' GetEncryptProducts and SaleProduct is recomputed as INumber × (1 −
                        ' P_Discount) × (1 + P_Services). For example, 10 × 0.9 × 1.05 = 9.45. The
                        ' change is made only to this in-memory row, which is disposed at the end.
                        If TypePrice = 3 Then

                            Dim Items As New DataTable
                            Try

                                Items = POSBuissnes.Product.GetEncryptProducts(myItems.Rows(u).Item("P_ID").ToString)
                                If Items.Rows.Count > 0 Then
                                    myItems.Rows(u).Item("P_Price3") = Items.Rows(0).Item("INumber")
                                    myItems.Rows(u).Item("SaleProduct") = (Val(Items.Rows(0).Item("INumber"))) * (1 - (Val(myItems.Rows(u).Item("P_Discount").ToString))) * (1 + (Val(myItems.Rows(u).Item("P_Services").ToString)))
                                End If
                            Catch ex As Exception
                                ' On failure a message dialog is shown and the loop goes on, so
                                ' the label below shows the row's unchanged price columns.
                                Dim fMsg = New frm_Msg(Err.Description, False, 0)
                                fMsg.ShowDialog()
                            End Try
                        End If

                        If PricesOfItemPreTax = 1 And TypePrice = 3 Then
                            lb.Text = Val(myItems.Rows(u).Item("P_Price3")).ToString(FormatDecimals)
                        ElseIf PricesOfItemPreTax = 0 And TypePrice = 3 Then
                            lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString(FormatDecimals)
                        End If
                    End If
                    lb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                    lb.AutoSize = True
                    ' Inactive items stay listed but their button is disabled and greyed. On the
                    ' Arabic interface the price label is replaced by a fixed Arabic message; on
                    ' the English interface it keeps the price.
                    If Convert.ToBoolean(myItems.Rows(u).Item("P_IsActive")) = False Then
                        btnsaleOffer.Enabled = False
                        btnsaleOffer.FlatStyle = FlatStyle.Standard
                        btnsaleOffer.BackColor = Color.Silver
                        If InterfaceLanguage = InterfaceEnglish Then

                        Else
                            lb.Text = "غير متوفر"
                        End If
                        lb.ForeColor = Color.Gray
                    End If

                    If ten = "tablet" Then

                        ' i is 0 only for the first visible item, where j is also 0, so the else
                        ' branch always places it at (sizeWidth, sizeHight). Tablet rows are 100
                        ' px apart, with the label 80 px below the button top.
                        If i > 0 Then
                            btnsaleOffer.Location = New Point(sizeWidth - 105 * j, sizeHight + 100 * (i \ NoOfItemsPerLine))
                            lb.Location = New Point((sizeWidth - 105 * j), ((sizeHight + 80 + 100 * (i \ NoOfItemsPerLine))))
                        Else
                            btnsaleOffer.Location = New Point(((sizeWidth - 100 * j)), (sizeHight))
                            lb.Location = New Point(((sizeWidth - 100 * j)), (sizeHight))
                        End If

                    Else

                        ' Non-tablet: 110 px columns and rows. For example, with NoOfItemsPerLine
                        ' 5 and i = 7 (j = 2), x = sizeWidth - 220 and y = 3 + 110. Here the label
                        ' shares the button's top edge.
                        If i > 0 Then
                            btnsaleOffer.Location = New Point((sizeWidth - 110 * j), sizeHight + 110 * (i \ NoOfItemsPerLine))
                            lb.Location = New Point((sizeWidth - btnsaleOffer.Width * j), sizeHight + 110 * (i \ NoOfItemsPerLine))

                        Else
                            btnsaleOffer.Location = New Point(((sizeWidth - 110 * j)), (sizeHight))

                            lb.Location = New Point(sizeWidth, (sizeHight))

                        End If
                    End If


                    ' The label is added before its button and later brought to the front, so it
                    ' draws over the button.
                    itemOfGroupPNL.Controls.Add(lb)
                    itemOfGroupPNL.Controls.Add(btnsaleOffer)
                    AddHandler btnsaleOffer.Click, AddressOf DynamicButtonItems_Click
                    AddHandler btnsaleOffer.MouseLeave, AddressOf DynamicButtonItems_MouseHover

                    j += 1
                    ' Label colours come from settings 64 and 65 and are set last, after the
                    ' inactive styling above.
                    lb.BackColor = Color.FromArgb(arrSetting(64).ToString)
                    lb.BringToFront()
                    lb.BringToFront()
                    lb.Refresh()
                    lb.ForeColor = Color.FromArgb(arrSetting(65).ToString)
                End If
            Next
        End If
        myItems.Dispose()
        ' Keyboard focus returns to the phone box while the call option is checked, otherwise to
        ' the barcode box.
        If CallChBox.Checked Then
            PhoneNO.Focus()
        Else
            tbBarCode.Focus()
        End If
        ComboNameForFlaver = ""

    End Sub
    ''' <summary>
    ''' Draws the whole source image stretched into a new width × height bitmap, without keeping the
    ''' aspect ratio, and returns it to the caller. The source resolution is copied so the drawn
    ''' size matches.
    ''' </summary>
    Private Function ResizeImage(ByVal img As Image, ByVal width As Integer, ByVal height As Integer) As Image
        Dim rectImg As New Rectangle(0, 0, width, height)

        Dim bmpImg As New Bitmap(width, height)

        bmpImg.SetResolution(img.HorizontalResolution, img.VerticalResolution)

        Using g As Graphics = Graphics.FromImage(bmpImg)
            ' SourceCopy overwrites pixels instead of blending with the blank bitmap.
            g.CompositingMode = Drawing2D.CompositingMode.SourceCopy
            g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            Using wrapMode As New System.Drawing.Imaging.ImageAttributes()
                ' TileFlipXY mirrors the edge pixels during sampling, which keeps a faint border
                ' from being blended in at the edges of the scaled image.
                wrapMode.SetWrapMode(Drawing2D.WrapMode.TileFlipXY)
                g.DrawImage(img, rectImg, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, wrapMode)
            End Using
        End Using

        Return bmpImg
    End Function

    ''' <summary>
    ''' Reloads the file and replaces the button's image with a resized copy that is a single still
    ''' bitmap. Width and height are passed separately, so non-square sizes are possible.
    ''' </summary>
    Private Sub SetButtonImageTopRight(ByVal btn As Button, ByVal imagePath As String, ByVal maxWidth As Integer, ByVal maxHeight As Integer)
        Dim img As Image = Image.FromFile(imagePath)

        Dim resizedImg As Image = ResizeImage(img, maxWidth, maxHeight)

        ' Assign the resized image to the button
        btn.Image = resizedImg
        ' The image sits in the top-right corner and the caption at the bottom, so the two do not
        ' overlap on a tall enough button.
        btn.ImageAlign = ContentAlignment.TopRight
        btn.TextAlign = ContentAlignment.BottomCenter

    End Sub
    ''' <summary>
    ''' Lists the visible items returned by dtGetItemsOfAlter for id, in the same way as the group
    ''' listing. Differences: images are stretched backgrounds from the Images folder, every button
    ''' is 75 × 75, captions follow the interface language, prices are fixed at three decimals
    ''' ("N3"), and spacing is tighter.
    ''' </summary>
    Private Sub CreateItemOfAlterAndAddToPanel(ByVal id)
        itemOfGroupPNL.VerticalScroll.Visible = False
        Dim myItems As New DataTable
        Dim objReader As New System.IO.StreamReader(IO.Directory.GetCurrentDirectory + "\Tos.txt")
        Dim ten As String = objReader.ReadLine
        objReader.Close()

        oReset = New POSBuissnes.Rest()
        myItems = oReset.dtGetItemsOfAlter(id, CompID, LocalBranchNo)
        ' The flag is cleared here even though this query does not take it, so it does not carry
        ' over to a later group listing.
        variables.IsVisibleInPurchases = False
        Dim sizeWidth As Integer = (itemOfGroupPNL.Size.Width) - 95
        Dim sizeHight As Integer = 3
        Dim j As Integer = 0
        itemOfGroupPNL.Controls.Clear()
        ' A non-zero row count counts as True, exactly as in the group listing.
        If myItems.Rows.Count Then

            Dim i As Integer = -1
            For u As Integer = 0 To myItems.Rows.Count - 1

                If myItems.Rows(u).Item("P_IsVisible") Then
                    i += 1

                    If j = NoOfItemsPerLine Then
                        j = 0
                    End If

                    Dim btnsaleOffer As New Button
                    btnsaleOffer.TabStop = False
                    If myItems.Rows(u).Item("P_ImagePath").ToString.Length > 0 Then
                        Try

                            ' The image is stretched over the whole button as its background. The
                            ' path is the Images folder itself, not Products\items.
                            btnsaleOffer.BackgroundImage = Image.FromFile(mypath.FullName + "\Images\" & myItems.Rows(u).Item("P_ImagePath"))
                            btnsaleOffer.BackgroundImageLayout = ImageLayout.Stretch
                            btnsaleOffer.FlatStyle = FlatStyle.Flat


                        Catch ex As Exception
                            btnsaleOffer.FlatStyle = FlatStyle.Standard
                        End Try

                    Else
                        btnsaleOffer.FlatStyle = FlatStyle.Standard
                    End If

                    btnsaleOffer.Font = New Font("Tahoma", 9, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    btnsaleOffer.ForeColor = Color.FromArgb(Val(arrSetting(93)).ToString)

                    btnsaleOffer.Name = "btn" + myItems.Rows(u).Item("P_ID").ToString
                    If ten = "tablet" Then
                        btnsaleOffer.Size = New Size(75, 75)
                    Else
                        btnsaleOffer.Size = New Size(75, 75)
                    End If

                    ' This quantity comes from Col_CurrentQntyItem, not P_Current_Qnty as in the
                    ' group listing.
                    btnsaleOffer.Tag = "Qnty =" & myItems.Rows(u).Item("Col_CurrentQntyItem")
                    If InterfaceLanguage = InterfaceArabic Then
                        btnsaleOffer.Text = myItems.Rows(u).Item("P_ADesc")
                    Else
                        btnsaleOffer.Text = myItems.Rows(u).Item("P_EDesc")
                    End If


                    btnsaleOffer.TextAlign = System.Drawing.ContentAlignment.BottomCenter

                    btnsaleOffer.UseVisualStyleBackColor = True

                    Dim lb As New Label
                    lb.Font = New Font("Tahoma", 9, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    If ten = "tablet" Then
                        lb.Size = New Size(75, 18)
                    Else
                        lb.Size = New Size(75, 18)

                    End If

                    lb.TabIndex = 36
                    lb.Name = "lbl" & myItems.Rows(u).Item("P_ID")

                    ' Same price-column rule as the group listing, but always formatted with three
                    ' decimals instead of FormatDecimals.
                    If PricesOfItemPreTax = 1 And TypePrice = 1 Then
                        lb.Text = Val(myItems.Rows(u).Item("P_Price1")).ToString("N3")
                    ElseIf PricesOfItemPreTax = 0 And TypePrice = 1 Then
                        lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString("N3")
                    End If
                    If PricesOfItemPreTax = 1 And TypePrice = 2 Then
                        lb.Text = Val(myItems.Rows(u).Item("P_Price2")).ToString("N3")
                    ElseIf PricesOfItemPreTax = 0 And TypePrice = 2 Then
                        lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString("N3")
                    End If

                    If PricesOfItemPreTax = 1 And TypePrice = 4 Then
                        lb.Text = Val(myItems.Rows(u).Item("P_Price1")).ToString("N3")
                    ElseIf PricesOfItemPreTax = 0 And TypePrice = 4 Then
                        lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString("N3")
                    End If

                    If ReplaceP1P2 = False Then
                        If PricesOfItemPreTax = 1 And TypePrice = 3 Then
                            lb.Text = Val(myItems.Rows(u).Item("P_Price3")).ToString("N3")
                        ElseIf PricesOfItemPreTax = 0 And TypePrice = 3 Then
                            lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString("N3")
                        End If
                    Else
                        ' The same P_Price3/SaleProduct override as in the group listing, applied
                        ' only to the in-memory row.
                        If TypePrice = 3 Then
                            Dim Items As New DataTable

                            Try

                                Items = POSBuissnes.Product.GetEncryptProducts(myItems.Rows(u).Item("P_ID").ToString)
                                If Items.Rows.Count > 0 Then
                                    myItems.Rows(u).Item("P_Price3") = Items.Rows(0).Item("INumber")
                                    myItems.Rows(u).Item("SaleProduct") = (Val(Items.Rows(0).Item("INumber"))) * (1 - (Val(myItems.Rows(u).Item("P_Discount").ToString))) * (1 + (Val(myItems.Rows(u).Item("P_Services").ToString)))
                                End If
                            Catch ex As Exception
                                Dim fMsg = New frm_Msg(Err.Description, False, 0)
                                fMsg.ShowDialog()
                            End Try
                        End If
                        If PricesOfItemPreTax = 1 And TypePrice = 3 Then
                            lb.Text = Val(myItems.Rows(u).Item("P_Price3")).ToString("N3")
                        ElseIf PricesOfItemPreTax = 0 And TypePrice = 3 Then
                            lb.Text = Val(myItems.Rows(u).Item("SaleProduct")).ToString("N3")
                        End If
                    End If

                    lb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                    If Convert.ToBoolean(myItems.Rows(u).Item("P_IsActive")) = False Then
                        btnsaleOffer.Enabled = False
                        btnsaleOffer.FlatStyle = FlatStyle.Standard
                        btnsaleOffer.BackColor = Color.Silver

                        ' The unavailable text comes from SharedFunction.ChangeMessages, whatever
                        ' the interface language.
                        lb.Text = SharedFunction.ChangeMessages("NotAvaliable")

                        lb.ForeColor = Color.Gray
                    End If

                    If ten = "tablet" Then

                        ' The first visible item has j = 0, so it lands at sizeWidth in both
                        ' branches. Tablet rows are 100 px apart with the label 80 below;
                        ' otherwise columns are 95 px, rows 90 px, and the label 70 below.
                        If i > 0 Then
                            btnsaleOffer.Location = New Point(((sizeWidth - 105 * j)), (sizeHight + 100 * (i \ NoOfItemsPerLine)))
                            lb.Location = New Point(((sizeWidth - 105 * j)), (sizeHight + 80 + 100 * (i \ NoOfItemsPerLine)))
                        Else
                            btnsaleOffer.Location = New Point(((sizeWidth - 100 * j)), (sizeHight))
                            lb.Location = New Point(((sizeWidth - 100 * j)), sizeHight + 80)
                        End If

                    Else
                        If i > 0 Then
                            btnsaleOffer.Location = New Point(((sizeWidth - 95 * j)), (sizeHight + 90 * (i \ NoOfItemsPerLine)))
                            lb.Location = New Point(((sizeWidth - 95 * j)), (sizeHight + 70 + 90 * (i \ NoOfItemsPerLine)))

                        Else
                            btnsaleOffer.Location = New Point(((sizeWidth - 90 * j)), (sizeHight))
                            lb.Location = New Point(((sizeWidth - 90 * j)), sizeHight + 70)

                        End If
                    End If


                    ' The button is added before its label, so the label is on top without a
                    ' BringToFront call.
                    itemOfGroupPNL.Controls.Add(btnsaleOffer)
                    itemOfGroupPNL.Controls.Add(lb)

                    AddHandler btnsaleOffer.Click, AddressOf DynamicButtonItems_Click
                    AddHandler btnsaleOffer.MouseLeave, AddressOf DynamicButtonItems_MouseHover
                    j += 1
                    ' The final background is Transparent, which replaces the setting 64 colour
                    ' just assigned. The setting 65 foreground still applies, including over the
                    ' gray of inactive items.
                    lb.BackColor = Color.FromArgb(arrSetting(64).ToString)
                    lb.ForeColor = Color.FromArgb(arrSetting(65).ToString)
                    lb.BackColor = Color.Transparent
                End If
            Next
        End If
        myItems.Dispose()
        ' Focus returns to the phone box or the barcode box, following the same rule as the group
        ' listing.
        If CallChBox.Checked Then
            PhoneNO.Focus()
        Else
            tbBarCode.Focus()
        End If
        ComboNameForFlaver = ""


    End Sub


End Class
