' Builds a flavor picker for the current product from the rows returned by
' Rest.dtGetFlavorsInformation, grouped into layers. Each layer becomes a FlowLayoutPanel inside
' flpFlavors, and each flavor becomes a GroupBox holding a toggle CheckBox with a price label, a
' hidden quantity box and +/- buttons. Control names carry the layer and flavor ID as
' "xxx[layer][id]". The helpers parse those names to fetch each flavor's minimum and maximum
' through Flavors.Get_InformationLayer. Each click recounts the layer into SelectedFlavorsCount,
' opens or removes later layers, and rebuilds the name and price labels. Load must run first to
' fill branches, the tax flag and layer 1, and DoneSave copies the labels into sNewName and
' TotalFlavors before closing.
Imports System.IO
Imports POSBuissnes
Public Class frm_Flavors

    
    ''' <summary>
    ''' البنود 1 رباعي
    ''' بتغير رقم اللي ادخلتو ليحدد عدد المخصص للبند
    ''' مثل 5 يعني المخصص للبند خمسة طبقات بنود ورح يعرضها
    ''' </summary>
    ''' <remarks></remarks>
    Public NumberOfLayers As Integer = 10

    ''' <summary>
    ''' البند 2 اختياري
    ''' رقم الطبقة - مهم لشي معين
    ''' </summary>
    ''' <remarks></remarks>
    Private LayerIndex As Integer = 1

    ''' <summary>
    ''' البند 3 اختياري
    ''' موقع العنصر من جهة السينية
    ''' </summary>
    ''' <remarks></remarks>
    Private StartX As Integer = 3

    ''' <summary>
    ''' البند 4 اختياري
    ''' موقع العنصر من جهة السينية
    ''' </summary>
    ''' <remarks></remarks>
    Private StartY As Integer = 3

    ''' <summary>
    ''' البند 5 لازم
    ''' العرض
    ''' </summary>
    ''' <remarks></remarks>
    Private SkipX = 11

    ''' <summary>
    ''' البند 6 لازم
    ''' الارتفاع
    ''' </summary>
    ''' <remarks></remarks>
    Private SkipY = 130

    ''' <summary>
    ''' حدد موقع العنصر بالنسبة للوح الذي تريد وضع العناصر فيه
    ''' </summary>
    ''' <remarks></remarks>
    Private LocationPanel As Integer = 3

    ''' <summary>
    ''' المجموع
    ''' المجموع هو الإجمالي للأسعار
    ''' للضغط على زر حفظ الاسعار
    ''' </summary>
    ''' <remarks></remarks>
    Public TotalFlavors As Double = 0

    ''' <summary>
    ''' الاسم الجديد
    ''' </summary>
    ''' <remarks></remarks>
    Public sNewName As String = String.Empty

    ''' <summary>
    ''' Barcode جديد
    ''' </summary>
    ''' <remarks></remarks>
    Public sNewBarcode As String = ""

    Private dtItemInformation As DataTable

    ''' <summary>
    ''' Holds the rows loaded by CreateFlavorsNew: either one level or, when RequiredFlavor is 0,
    ''' every level. ReadTheCheckInformation searches it for F_Barcode when a RadioButton is
    ''' checked. Layers added later by CreateFlavorsNewByLevel use their own local table and never
    ''' change this field.
    ''' </summary>
    Private dtFlavors As DataTable

    Private CountOfLayerOfItem As Integer = 0

    ''' <summary>
    ''' Filled from the constructor argument, which defaults to 0.
    ''' </summary>
    Private CostWithTax As Integer = 0

    Public bIsPurchaseFlavers As Boolean = False

    ''' <summary>
    ''' Set to True only by DynamicRadioButton_Click. While it stays False, ReadTheCheckInformation
    ''' raises dontclose whenever txtFlaver or txtPriceFlaver has text.
    ''' </summary>
    Private ItemClicked As Boolean = False

    ''' <summary>
    ''' When True, ReadTheCheckInformation will not mark the selection ready to save.
    ''' DynamicRadioButton_Click lowers it and sets ItemClicked, so the next read can reach
    ''' readyToSave.
    ''' </summary>
    Private dontclose As Boolean = False

    ''' <summary>
    ''' Set to True by DoneSave and to False by the exit button, so it tells whether the form closed
    ''' through the save path.
    ''' </summary>
    Public bIsSaveClick As Boolean = False

    ''' <summary>
    ''' Filled in Load before CreateFlavorsNew runs. GetAdjustedPrice adds FlavoreTaxPer to every
    ''' price only while this is False, so building the panels earlier would show untaxed-flag
    ''' prices.
    ''' </summary>
    Private CompanyIncludeTax As Boolean = False

    Private flavorTimer As New Timer

    ''' <summary>
    ''' ✅ عداد خاص بكل مستوى
    ''' </summary>
    Private SelectedFlavorsCount As New Dictionary(Of Integer, Integer)

    ''' <summary>
    ''' من اجل التحكم في اختيار النكهات ان تكون غير اجبارية
    ''' عندما تكون 0
    ''' </summary>
    Private IsNotRequierd As Boolean = False
    ''' <summary>
    ''' Builds the first set of layer panels. It loads the rows for Levelno. If the first row's
    ''' RequiredFlavor is 0, it sets IsNotRequierd and reloads with -1 as the level, so all layers
    ''' are drawn at once and DynamicCheckBox_Click no longer opens layers one by one. Example:
    ''' Levelno 1 with RequiredFlavor 2 shows only layer 1; with RequiredFlavor 0, layers 1, 2 and 3
    ''' (if they exist) appear together.
    ''' </summary>
    Public Sub CreateFlavorsNew(ByVal Levelno As Integer)
        Dim rs As New POSBuissnes.Rest
        dtFlavors = rs.dtGetFlavorsInformation(nProductID, CompID, cmbBranches.SelectedValue, -1, Levelno)
        If dtFlavors.Rows.Count > 0 Then
            ' Only the first row decides this. A table whose later rows have other RequiredFlavor
            ' values is still judged by row 0.
            If dtFlavors.Rows(0)("RequiredFlavor") = 0 Then
                IsNotRequierd = True
                dtFlavors = rs.dtGetFlavorsInformation(nProductID, CompID, cmbBranches.SelectedValue, -1, -1)
            End If
        End If
        ' The empty filter keeps every row, and the sort puts them in layer order. The loop below
        ' opens a new panel only when F_Layer changes from the previous row. Unsorted rows such as
        ' 1,2,1 would create two panels named flpFlavor1, and name lookups would find only the
        ' first.
        Dim rows As DataRow() = dtFlavors.Select("", "F_Layer ASC")

        ' Images are read from an "Images" folder beside the parent of the working directory, not
        ' the executable's folder. For example, with the working directory X\bin, files come from
        ' X\Images.
        Dim projectDirectoryInfo As DirectoryInfo = New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))

        ' Paired with ResumeLayout and PerformLayout at the end of the method, so the panels and
        ' group boxes are laid out once rather than after every Add.
        flpFlavors.SuspendLayout() ' تأجيل إعادة الرسم
        flpFlavors.FlowDirection = FlowDirection.TopDown ' يرتب العناصر داخل كل FlowLayoutPanel من الأعلى للأسفل
        flpFlavors.WrapContents = True
        flpFlavors.AutoScroll = True
        flpFlavors.Controls.Clear() ' تنظيف المحتوى السابق

        ' Starts at -1 so the first row always differs and opens a panel, as long as no row has
        ' F_Layer -1.
        Dim currentlayer As Integer = -1
        Dim Layerflp As FlowLayoutPanel = Nothing

        ''' ترتب حسب المستوى
        For Each row In rows

            Dim _level As Integer = row("F_Layer")
            ' The lowest quantity an item can hold. The minus button unchecks at this value, and a
            ' quantity box with unreadable text is reset to it.
            Dim _currentqty As Integer = 1
            Dim _Required As Integer = row("RequiredFlavor")

            If _level <> currentlayer Then
                currentlayer = _level

                ' A layer's counter is created at 0 only the first time it is seen. A rebuilt
                ' layer keeps its previous count until DynamicCheckBox_Click recounts it.
                If Not SelectedFlavorsCount.ContainsKey(_level) Then
                    SelectedFlavorsCount.Add(_level, 0)
                End If


                ' The name flpFlavor{level} is the only link between a panel and its layer.
                ' CheckFlavorLevelByQty, DynamicCheckBox_Click and CreateFlavorsNewByLevel all
                ' find layers by parsing or matching this exact text.
                Layerflp = New FlowLayoutPanel() With {
                    .Name = String.Format("flpFlavor{0}", _level),
                    .FlowDirection = FlowDirection.LeftToRight,
                    .WrapContents = True,
                    .AutoScroll = True,
                    .AutoSize = True,
                    .Size = New Size(flpFlavors.Width, 160),
                    .Margin = New Padding(0, 0, 0, 10),
                    .Padding = New Padding(0)
                }

                flpFlavors.Controls.Add(Layerflp)

            End If

            ' All four names share the pattern prefix[layer][id]. For "cbx[2][15]", Split("[")
            ' gives "cbx", "2]" and "15]", and ExtractLayerNumber and ExtractLayerID return 2 and
            ' 15. ReadTheCheckInformation also pairs a checkbox with its label by turning "cbx"
            ' into "lbl".
            Dim ItemGroupBox As New GroupBox With {
                .Size = New Size(130, 130),
                .TabStop = False,
                .Name = $"gbx[{row("F_Layer")}][{row("F_ID")}]"
            }

            ' The price stays 0 whenever F_Price is DBNull, even when PriceType picks P_Price2 or
            ' P_Price3, because only F_Price is tested here.
            Dim AdjustedPrice As Decimal = 0
            If Not IsDBNull(row("F_Price")) Then
                AdjustedPrice = GetAdjustedPrice(row)
            End If


            ' Appearance.Button makes the checkbox a toggle button. Its caption is the Arabic or
            ' English description, depending on InterfaceLanguage.
            Dim ItemCheckBox As New CheckBox With {
                .Name = $"cbx[{row("F_Layer")}][{row("F_ID")}]",
                .Appearance = Appearance.Button,
                   .Text = If(InterfaceLanguage = InterfaceArabic, row("F_ADesc").ToString(), row("F_EDesc").ToString()),
                .Location = New Point(5, 5),
                .Size = New Size(120, 85),
                .TextAlign = ContentAlignment.BottomCenter,
                .UseVisualStyleBackColor = True,
                .Font = New Font("Tahoma", 9.5, FontStyle.Bold),
                .FlatStyle = FlatStyle.Standard
            }


            ' If the image file cannot be loaded, the button falls back to the standard style
            ' without a picture, and the flavor is still added.
            Try
                If Not IsDBNull(row("F_ImagePath")) Then
                    Dim imagePath As String = Path.Combine(projectDirectoryInfo.FullName, "Images", row("F_ImagePath").ToString())

                    If System.IO.File.Exists(imagePath) Then
                        ' Image.FromFile keeps the file open for as long as the image exists, so
                        ' the file cannot be replaced while the form shows it.
                        ItemCheckBox.BackgroundImage = Image.FromFile(imagePath)
                        ItemCheckBox.BackgroundImageLayout = ImageLayout.Stretch
                        ItemCheckBox.FlatStyle = FlatStyle.Flat
                    End If
                End If
            Catch ex As Exception
                ItemCheckBox.FlatStyle = FlatStyle.Standard
            End Try

            ' The label sits inside the checkbox. ReadTheCheckInformation parses its Text with
            ' CDbl to total the extras, so the text must stay a plain number in this format, such
            ' as "1.250".
            Dim PriceLabel As New Label With {
                .Name = $"lbl[{row("F_Layer")}][{row("F_ID")}]",
                .Text = AdjustedPrice.ToString("0.000"),
                .AutoSize = True,
                .BackColor = Color.FromArgb(180, Color.White),
                .ForeColor = Color.DarkGreen,
                .Font = New Font("Tahoma", 8.25, FontStyle.Bold),
                .Location = New Point(5, 5)
            }

            ' إضافة ToolTip (اختياري)
            Dim priceToolTip As New ToolTip()
            ' A separate ToolTip is created for every flavor label.
            priceToolTip.SetToolTip(PriceLabel, "السعر الإضافي: " & AdjustedPrice.ToString("0.000"))
            ItemCheckBox.Controls.Add(PriceLabel)

            ' The quantity box stays hidden until its checkbox is checked and starts at "1". The
            ' +/- buttons reach it through their Tag rather than by name.
            Dim qtyBox As New TextBox With
            {
            .Name = $"qty[{row("F_Layer")}][{row("F_ID")}]",
            .AutoSize = False,
            .Text = _currentqty.ToString,
            .Size = New Size(44, 32),
            .Location = New Point(43, 93),
            .TextAlign = HorizontalAlignment.Center,
            .Font = New Font("Tahoma", 10, FontStyle.Bold),
            .Visible = False
            }

            '' === زر الزيادة ===
            Dim PlusButton As New Button With {
                .Text = "+",
                .Size = New Size(44, 32),
                .Location = New Point(88, 93),
                .Font = New Font("Tahoma", 10, FontStyle.Bold),
                .Tag = qtyBox,
                .Visible = False
            }

            '' === زر النقصان ===
            Dim MinimumButton As New Button With {
                .Text = "-",
                .Size = New Size(44, 32),
                .Location = New Point(0, 93),
                .Font = New Font("Tahoma", 10, FontStyle.Bold),
                .Tag = qtyBox,
                .Visible = False
            }

            ' Handles checking and unchecking. It sums the quantities of checked items in
            ' Layerflp, rejects a check that pushes the sum over txtMaximum, shows or hides the
            ' quantity controls, then hands off to CheckFlavorLevelByQty and
            ' DynamicCheckBox_Click.
            AddHandler ItemCheckBox.CheckedChanged, Sub(sender, e)
                                                        Dim chk As CheckBox = DirectCast(sender, CheckBox)

                                                        Dim isChecked As Boolean = chk.Checked
                                                        ' An empty txtMaximum becomes -1, which the test
                                                        ' below reads as "no limit". Non-numeric text makes
                                                        ' CInt throw. The value comes from the flavor
                                                        ' clicked before this one, because
                                                        ' DynamicCheckBox_Click refreshes txtMaximum only at
                                                        ' the end of this handler.
                                                        Dim MaxAllowed As Integer = If(String.IsNullOrWhiteSpace(txtMaximum.Text), -1, CInt(txtMaximum.Text))
                                                        Dim totalChecked As Integer = 0

                                                        ' احسب مجموع القيم في txtقيمة فقط للعناصر المختارة
                                                        For Each groupCtrl As Control In Layerflp.Controls
                                                            If TypeOf groupCtrl Is GroupBox Then
                                                                Dim group = DirectCast(groupCtrl, GroupBox)
                                                                Dim cbxInGroup = group.Controls.OfType(Of CheckBox).FirstOrDefault()
                                                                Dim qtyInGroup = group.Controls.OfType(Of TextBox).FirstOrDefault()

                                                                If cbxInGroup IsNot Nothing AndAlso cbxInGroup.Checked AndAlso qtyInGroup IsNot Nothing Then
                                                                    Dim value As Integer = 0
                                                                    If Integer.TryParse(qtyInGroup.Text, value) Then
                                                                        totalChecked += value
                                                                    End If
                                                                End If
                                                            End If
                                                        Next

                                                        ' Example: with a maximum of 3 and checked
                                                        ' quantities 1 and 2, checking a third item makes
                                                        ' the sum 4, which is over 3. The box is unchecked
                                                        ' again, which raises this handler once more on the
                                                        ' unchecked path and hides its controls.
                                                        If isChecked AndAlso MaxAllowed <> -1 AndAlso totalChecked > MaxAllowed Then
                                                            chk.Checked = False
                                                            ShowMessageFunction("MaxAllowedReached")
                                                            Exit Sub
                                                        End If

                                                        ' The quantity controls are visible only while the
                                                        ' item is checked. Unchecking resets the quantity to
                                                        ' 1, so a later check starts from the minimum.
                                                        qtyBox.Visible = isChecked
                                                        PlusButton.Visible = isChecked
                                                        MinimumButton.Visible = isChecked

                                                        If Not isChecked Then
                                                            qtyBox.Text = "1"
                                                        End If

                                                        ' CheckFlavorLevelByQty may open the next layer
                                                        ' using the limit read above. DynamicCheckBox_Click
                                                        ' then reloads this flavor's own limits, recounts,
                                                        ' and can remove later layers if the count is under
                                                        ' the minimum.
                                                        CheckFlavorLevelByQty(_level, MaxAllowed)
                                                        Dim Result = DynamicCheckBox_Click(chk, EventArgs.Empty)

                                                    End Sub

            '' === عند الضغط على زر زيادة ===
          
            AddHandler PlusButton.Click, Sub(sender, e)
                                             Dim btn = CType(sender, Button)
                                             Dim txt = CType(btn.Tag, TextBox)
                                             Dim currentGroupBox = CType(txt.Parent, GroupBox)
                                             Dim cbx = currentGroupBox.Controls.OfType(Of CheckBox).FirstOrDefault()

                                             ' Unlike the CheckedChanged handler, an empty
                                             ' txtMaximum becomes 0 here. Then totalChecked < 0 is
                                             ' never met, and every press shows the limit message.
                                             Dim MaxAllowed As Integer = If(String.IsNullOrWhiteSpace(txtMaximum.Text), 0, CInt(txtMaximum.Text))
                                             Dim currentVal As Integer

                                             If Integer.TryParse(txt.Text, currentVal) Then
                                                 Dim totalChecked As Integer = 0

                                                 For Each groupCtrl As Control In Layerflp.Controls
                                                     If TypeOf groupCtrl Is GroupBox Then
                                                         Dim group = DirectCast(groupCtrl, GroupBox)
                                                         Dim cbxInGroup = group.Controls.OfType(Of CheckBox).FirstOrDefault()
                                                         Dim qtyInGroup = group.Controls.OfType(Of TextBox).FirstOrDefault()

                                                         If cbxInGroup IsNot Nothing AndAlso cbxInGroup.Checked AndAlso qtyInGroup IsNot Nothing Then
                                                             Dim v As Integer = 0
                                                             If Integer.TryParse(qtyInGroup.Text, v) Then totalChecked += v
                                                         End If
                                                     End If
                                                 Next

                                                 ' Example: with a maximum of 3 and a checked total
                                                 ' of 2, the quantity rises by one to reach 3. At a
                                                 ' total of 3, the message appears and nothing
                                                 ' changes. One press can only reach the maximum,
                                                 ' never pass it.
                                                 If totalChecked < MaxAllowed Then
                                                     txt.Text = (currentVal + 1).ToString()

                                                     ' فقط إذا لم يكن الـ checkbox مفعّلًا
                                                     If cbx IsNot Nothing AndAlso Not cbx.Checked Then
                                                         ' Checking the box here raises CheckedChanged, which
                                                         ' runs its own limit test and DynamicCheckBox_Click
                                                         ' before the lines below run again.
                                                         cbx.Checked = True
                                                     End If
                                                 Else
                                                     ShowMessageFunction("MaxAllowedReached")
                                                     Exit Sub
                                                 End If
                                             Else
                                                 ' Unreadable quantity text is reset to the minimum,
                                                 ' and the layer check below still runs.
                                                 txt.Text = _currentqty.ToString()
                                             End If

                                             If cbx IsNot Nothing Then
                                                 CheckFlavorLevelByQty(_level, MaxAllowed)

                                                 ' DynamicCheckBox_Click returns False when the
                                                 ' recount is over the maximum; by then it has
                                                 ' already unchecked the box and shown the message.
                                                 Dim ToggleFlavorsResult = DynamicCheckBox_Click(cbx, EventArgs.Empty)

                                                 If ToggleFlavorsResult = False Then
                                                     Exit Sub
                                                 End If
                                             End If
                                         End Sub

            AddHandler MinimumButton.Click, Sub(sender, e)
                                                Dim btn = CType(sender, Button)
                                                Dim txt = CType(btn.Tag, TextBox)
                                                Dim currentGroupBox = CType(txt.Parent, GroupBox)
                                                Dim cbx = currentGroupBox.Controls.OfType(Of CheckBox).FirstOrDefault()
                                                Dim MaxAllowed As Integer = If(String.IsNullOrWhiteSpace(txtMaximum.Text), 0, CInt(txtMaximum.Text))
                                                Dim currentVal As Integer

                                                If Integer.TryParse(txt.Text, currentVal) Then
                                                    ' Above the minimum, the quantity drops by one. At
                                                    ' the minimum, the item is unchecked instead, and
                                                    ' CheckedChanged then hides the controls and resets
                                                    ' the text to "1".
                                                    If currentVal > _currentqty Then
                                                        txt.Text = (currentVal - 1).ToString()
                                                    Else
                                                        cbx.Checked = False ' ← اذا الكمية أقل أو تساوي الحد الأدنى، ألغِ التحديد
                                                    End If
                                                Else
                                                    txt.Text = _currentqty.ToString()
                                                End If

                                                If cbx IsNot Nothing Then
                                                    CheckFlavorLevelByQty(_level, MaxAllowed)
                                                    Dim ToggleFlavorsResult = DynamicCheckBox_Click(cbx, EventArgs.Empty)

                                                    If ToggleFlavorsResult = False Then
                                                        Exit Sub
                                                    End If

                                                End If
                                            End Sub

            ' Each GroupBox must hold exactly one CheckBox and one TextBox. Every lookup in this
            ' file takes the first of each type with OfType(...).FirstOrDefault.
            ItemGroupBox.Controls.Add(ItemCheckBox)
            ItemGroupBox.Controls.Add(qtyBox)
            ItemGroupBox.Controls.Add(PlusButton)
            ItemGroupBox.Controls.Add(MinimumButton)
            Layerflp.Controls.Add(ItemGroupBox)
        Next


        ' Layout resumes only after every layer panel and group box has been added.
        flpFlavors.ResumeLayout() ' استئناف إعادة الرسم بعد إضافة جميع العناصر
        flpFlavors.PerformLayout()
        dtFlavors.Dispose()
    End Sub

    ''' <summary>
    ''' Adds up the checked quantities in the panel named flpFlavor{layer}; unreadable quantity text
    ''' is skipped. Example: in layer 1 with maxQty 2 and two items checked at quantity 1, the total
    ''' is 2. Since 2 &gt;= 2 and no flpFlavor2 exists yet, layer 2 is built.
    ''' </summary>
    Private Sub CheckFlavorLevelByQty(ByVal layer As Integer, ByVal maxQty As Integer)
        Dim totalChecked As Integer = 0

        For Each ctrl As Control In flpFlavors.Controls
            If TypeOf ctrl Is FlowLayoutPanel AndAlso ctrl.Name = $"flpFlavor{layer}" Then
                Dim layerFlp As FlowLayoutPanel = CType(ctrl, FlowLayoutPanel)

                For Each groupCtrl As Control In layerFlp.Controls
                    If TypeOf groupCtrl Is GroupBox Then
                        Dim group As GroupBox = DirectCast(groupCtrl, GroupBox)

                        Dim chk As CheckBox = group.Controls.OfType(Of CheckBox)().FirstOrDefault()
                        Dim qtyBox As TextBox = group.Controls.OfType(Of TextBox)().FirstOrDefault()

                        If chk IsNot Nothing AndAlso chk.Checked AndAlso qtyBox IsNot Nothing Then
                            Dim qtyVal As Integer
                            If Integer.TryParse(qtyBox.Text, qtyVal) Then
                                totalChecked += qtyVal
                            End If
                        End If
                    End If
                Next
            End If
        Next

        ' Reaching the maximum opens the next layer, once: CreateFlavorsNewByLevel replaces an
        ' existing panel with that number, so a layer+1 already on screen is left with its checks.
        ' When maxQty is -1 or 0 (an empty txtMaximum), any total passes the first test.
        If totalChecked >= maxQty AndAlso Not flpFlavors.Controls.ContainsKey($"flpFlavor{layer + 1}") Then
            CreateFlavorsNewByLevel(layer + 1)
        End If
    End Sub

    ''' <summary>
    ''' البند 2 الطبقة المطلوب إنشاءها
    ''' </summary>
    ''' <param name="Levelno"></param>
    ''' <remarks></remarks>
    Public Sub CreateFlavorsNewByLevel(ByVal Levelno As Integer)


        ' Builds or rebuilds the panel for one level. If the service returns no rows, the method
        ' exits before touching flpFlavors. Asking for the level after the last one therefore
        ' leaves the screen unchanged.
        Dim rs As New POSBuissnes.Rest
        Dim dtFlavorsLocal As DataTable = rs.dtGetFlavorsInformation(nProductID, CompID, cmbBranches.SelectedValue, -1, Levelno)

        If dtFlavorsLocal.Rows.Count = 0 Then
            Exit Sub
        End If


        Dim rows As DataRow() = dtFlavorsLocal.Select("", "F_Layer ASC")


        Dim projectDirectoryInfo As DirectoryInfo = New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
        ' WrapContents is False here but True in CreateFlavorsNew. Once a layer is added this way,
        ' the layer panels stack in a single column.
        flpFlavors.AutoScroll = True
        flpFlavors.FlowDirection = FlowDirection.TopDown
        flpFlavors.WrapContents = False


        ' The loop walks backwards because RemoveAt shifts the indexes of later controls. Only the
        ' panel whose parsed number equals Levelno is removed and disposed ("flpFlavor12" parses
        ' to 12), so a rebuild replaces the panel instead of duplicating it.
        For i As Integer = flpFlavors.Controls.Count - 1 To 0 Step -1
            Dim ctrl = flpFlavors.Controls(i)
            If TypeOf ctrl Is FlowLayoutPanel AndAlso ctrl.Name.StartsWith("flpFlavor") Then
                Dim layerNo As Integer
                If Integer.TryParse(ctrl.Name.Replace("flpFlavor", ""), layerNo) Then
                    If layerNo = Levelno Then
                        flpFlavors.Controls.RemoveAt(i)
                        ctrl.Dispose()
                    End If
                End If
            End If
        Next

        Dim currentlayer As Integer = -1
        Dim Layerflp As FlowLayoutPanel = Nothing

        ''' ترتب حسب المستوى
        For Each row In rows

            Dim _level As Integer = row("F_Layer")
            Dim _currentqty As Integer = 1
            Dim _Required As Integer = row("RequiredFlavor")

            If _level <> currentlayer Then

                currentlayer = _level

                If Not SelectedFlavorsCount.ContainsKey(_level) Then
                    SelectedFlavorsCount.Add(_level, 0)
                End If

                ' MinimumSize and MaximumSize pin the width to the client width of flpFlavors, so
                ' flavors wrap inside the layer. The height grows with AutoSize from 160 up to
                ' 9999.
                Layerflp = New FlowLayoutPanel() With {
            .Name = String.Format("flpFlavor{0}", _level),
            .FlowDirection = FlowDirection.LeftToRight,
            .WrapContents = True,
            .AutoScroll = True,
            .AutoSize = True,
            .MaximumSize = New Size(flpFlavors.ClientSize.Width, 9999),
            .MinimumSize = New Size(flpFlavors.ClientSize.Width, 160),
            .Width = flpFlavors.ClientSize.Width,
            .Margin = New Padding(0, 0, 0, 10),
            .Padding = New Padding(0)
        }

                flpFlavors.Controls.Add(Layerflp)
            End If



            Dim ItemGroupBox As New GroupBox With {
                .Size = New Size(130, 130),
                .TabStop = False,
                .Name = $"gbx[{row("F_Layer")}][{row("F_ID")}]"
            }

            Dim AdjustedPrice As Decimal = 0
            If Not IsDBNull(row("F_Price")) Then
                AdjustedPrice = GetAdjustedPrice(row)
            End If


            Dim ItemCheckBox As New CheckBox With {
                            .Name = $"cbx[{row("F_Layer")}][{row("F_ID")}]",
                            .Appearance = Appearance.Button,
                            .Text = If(InterfaceLanguage = InterfaceArabic, row("F_ADesc").ToString(), row("F_EDesc").ToString()),
                            .Location = New Point(5, 5),
                            .Size = New Size(120, 85),
                            .TextAlign = ContentAlignment.BottomCenter,
                            .UseVisualStyleBackColor = True,
                            .Font = New Font("Tahoma", 9.5, FontStyle.Bold),
                            .FlatStyle = FlatStyle.Standard
                    }


            Try
                If Not IsDBNull(row("F_ImagePath")) Then
                    Dim imagePath As String = Path.Combine(projectDirectoryInfo.FullName, "Images", row("F_ImagePath").ToString())

                    If System.IO.File.Exists(imagePath) Then
                        ItemCheckBox.BackgroundImage = Image.FromFile(imagePath)
                        ItemCheckBox.BackgroundImageLayout = ImageLayout.Stretch
                        ItemCheckBox.FlatStyle = FlatStyle.Flat
                    End If
                End If
            Catch ex As Exception
                ItemCheckBox.FlatStyle = FlatStyle.Standard
            End Try

            Dim PriceLabel As New Label With {
            .Name = $"lbl[{row("F_Layer")}][{row("F_ID")}]",
            .Text = AdjustedPrice.ToString("0.000"),
            .AutoSize = True,
            .BackColor = Color.FromArgb(180, Color.White),
            .ForeColor = Color.DarkGreen,
            .Font = New Font("Tahoma", 8.25, FontStyle.Bold),
            .Location = New Point(5, 5)
            }

            ' إضافة ToolTip (اختياري)
            Dim priceToolTip As New ToolTip()
            priceToolTip.SetToolTip(PriceLabel, "السعر الإضافي: " & AdjustedPrice.ToString("0.000"))
            ItemCheckBox.Controls.Add(PriceLabel)


            ' The Tag carries the row's RequiredFlavor value; the quantity box is otherwise built
            ' the same as in CreateFlavorsNew.
            Dim qtyBox As New TextBox With
            {
                .Name = $"qty[{row("F_Layer")}][{row("F_ID")}]",
                .AutoSize = False,
                .Text = _currentqty.ToString,
        .Size = New Size(44, 32),
        .Location = New Point(43, 93),
        .TextAlign = HorizontalAlignment.Center,
        .Font = New Font("Tahoma", 10, FontStyle.Bold),
        .Visible = False,
        .Tag = _Required
            }

            '' === زر الزيادة ===
            Dim PlusButton As New Button With {
                .Text = "+",
                .Size = New Size(44, 32),
                .Location = New Point(88, 93),
                .Font = New Font("Tahoma", 10, FontStyle.Bold),
                .Tag = qtyBox,
                .Visible = False
            }

            '' === زر النقصان ===
            Dim MinimumButton As New Button With {
                .Text = "-",
                .Size = New Size(44, 32),
                .Location = New Point(0, 93),
                .Font = New Font("Tahoma", 10, FontStyle.Bold),
                .Tag = qtyBox,
                .Visible = False
            }

            ' Same rules as the CheckedChanged handler in CreateFlavorsNew: an empty txtMaximum
            ' means -1 (no limit), a check over the limit is undone, and unchecking resets the
            ' quantity to 1.
            AddHandler ItemCheckBox.CheckedChanged, Sub(sender, e)
                                                        Dim chk As CheckBox = DirectCast(sender, CheckBox)

                                                        Dim isChecked As Boolean = chk.Checked
                                                        Dim MaxAllowed As Integer = If(String.IsNullOrWhiteSpace(txtMaximum.Text), -1, CInt(txtMaximum.Text))
                                                        Dim totalChecked As Integer = 0

                                                        ' احسب مجموع القيم في txtقيمة فقط للعناصر المختارة
                                                        For Each groupCtrl As Control In Layerflp.Controls
                                                            If TypeOf groupCtrl Is GroupBox Then
                                                                Dim group = DirectCast(groupCtrl, GroupBox)
                                                                Dim cbxInGroup = group.Controls.OfType(Of CheckBox).FirstOrDefault()
                                                                Dim qtyInGroup = group.Controls.OfType(Of TextBox).FirstOrDefault()

                                                                If cbxInGroup IsNot Nothing AndAlso cbxInGroup.Checked AndAlso qtyInGroup IsNot Nothing Then
                                                                    Dim value As Integer = 0
                                                                    If Integer.TryParse(qtyInGroup.Text, value) Then
                                                                        totalChecked += value
                                                                    End If
                                                                End If
                                                            End If
                                                        Next

                                                        If isChecked AndAlso MaxAllowed <> -1 AndAlso totalChecked > MaxAllowed Then
                                                            chk.Checked = False
                                                            ShowMessageFunction("MaxAllowedReached")
                                                            Exit Sub
                                                        End If

                                                        qtyBox.Visible = isChecked
                                                        PlusButton.Visible = isChecked
                                                        MinimumButton.Visible = isChecked

                                                        If Not isChecked Then
                                                            qtyBox.Text = "1"
                                                        End If

                                                        CheckFlavorLevelByQty(_level, MaxAllowed)
                                                        Dim Result = DynamicCheckBox_Click(chk, EventArgs.Empty)
                                                    End Sub

            '' === عند الضغط على زر زيادة ===
            AddHandler PlusButton.Click, Sub(sender, e)
                                             Dim btn = CType(sender, Button)
                                             Dim txt = CType(btn.Tag, TextBox)
                                             Dim currentGroupBox = CType(txt.Parent, GroupBox)
                                             Dim cbx = currentGroupBox.Controls.OfType(Of CheckBox).FirstOrDefault()

                                             ' As in CreateFlavorsNew, an empty txtMaximum becomes
                                             ' 0 for the plus button, so no increase is allowed
                                             ' until a maximum has been loaded.
                                             Dim MaxAllowed As Integer = If(String.IsNullOrWhiteSpace(txtMaximum.Text), 0, CInt(txtMaximum.Text))
                                             Dim currentVal As Integer

                                             If Integer.TryParse(txt.Text, currentVal) Then
                                                 Dim totalChecked As Integer = 0

                                                 For Each groupCtrl As Control In Layerflp.Controls
                                                     If TypeOf groupCtrl Is GroupBox Then
                                                         Dim group = DirectCast(groupCtrl, GroupBox)
                                                         Dim cbxInGroup = group.Controls.OfType(Of CheckBox).FirstOrDefault()
                                                         Dim qtyInGroup = group.Controls.OfType(Of TextBox).FirstOrDefault()

                                                         If cbxInGroup IsNot Nothing AndAlso cbxInGroup.Checked AndAlso qtyInGroup IsNot Nothing Then
                                                             Dim v As Integer = 0
                                                             If Integer.TryParse(qtyInGroup.Text, v) Then totalChecked += v
                                                         End If
                                                     End If
                                                 Next

                                                 If totalChecked < MaxAllowed Then
                                                     txt.Text = (currentVal + 1).ToString()

                                                     ' فقط إذا لم يكن الـ checkbox مفعّلًا
                                                     If cbx IsNot Nothing AndAlso Not cbx.Checked Then
                                                         cbx.Checked = True
                                                     End If
                                                 Else
                                                     ShowMessageFunction("MaxAllowedReached")
                                                     Exit Sub
                                                 End If
                                             Else
                                                 txt.Text = _currentqty.ToString()
                                             End If

                                             If cbx IsNot Nothing Then
                                                 CheckFlavorLevelByQty(_level, MaxAllowed)
                                                 Dim ToggleFlavorsResult = DynamicCheckBox_Click(cbx, EventArgs.Empty)
                                                 If ToggleFlavorsResult = False Then
                                                     Exit Sub
                                                 End If
                                             End If
                                         End Sub

            AddHandler MinimumButton.Click, Sub(sender, e)
                                                Dim btn = CType(sender, Button)
                                                Dim txt = CType(btn.Tag, TextBox)
                                                Dim currentGroupBox = CType(txt.Parent, GroupBox)
                                                Dim cbx = currentGroupBox.Controls.OfType(Of CheckBox).FirstOrDefault()
                                                Dim MaxAllowed As Integer = If(String.IsNullOrWhiteSpace(txtMaximum.Text), 0, CInt(txtMaximum.Text))
                                                Dim currentVal As Integer

                                                If Integer.TryParse(txt.Text, currentVal) Then
                                                    ' Decreases down to the minimum of 1; pressing minus
                                                    ' at 1 unchecks the item.
                                                    If currentVal > _currentqty Then
                                                        txt.Text = (currentVal - 1).ToString()
                                                    Else
                                                        cbx.Checked = False ' ← اذا الكمية أقل أو تساوي الحد الأدنى، ألغِ التحديد
                                                    End If
                                                Else
                                                    txt.Text = _currentqty.ToString()
                                                End If

                                                If cbx IsNot Nothing Then
                                                    CheckFlavorLevelByQty(_level, MaxAllowed)
                                                    Dim ToggleFlavorsResult = DynamicCheckBox_Click(cbx, EventArgs.Empty)

                                                    If ToggleFlavorsResult = False Then
                                                        Exit Sub
                                                    End If
                                                End If
                                            End Sub
            ItemGroupBox.Controls.Add(ItemCheckBox)
            ItemGroupBox.Controls.Add(qtyBox)
            ItemGroupBox.Controls.Add(PlusButton)
            ItemGroupBox.Controls.Add(MinimumButton)
            ' Layerflp is assigned by the first row, since currentlayer starts at -1, so this test
            ' passes whenever rows exist.
            If Not IsNothing(Layerflp) Then
                Layerflp.Controls.Add(ItemGroupBox)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Picks the price column from PriceType.Text: "1" uses F_Price, "2" uses P_Price2, "3" uses
    ''' P_Price3. When the company price does not include tax, it multiplies by 1 plus
    ''' FlavoreTaxPer/100. Example: a price of 2 with a rate of 16 gives 2 × 1.16 = 2.32. Any other
    ''' PriceType text, or any exception while reading the row, returns 0.
    ''' </summary>
    Private Function GetAdjustedPrice(ByVal row As DataRow) As Decimal
        ' Assigning Nothing to a Decimal result sets it to 0, which is what every path that
        ' matches no Case returns.
        GetAdjustedPrice = Nothing
        Try
            If CompanyIncludeTax = False Then
                Select Case PriceType.Text
                    Case "1"
                        GetAdjustedPrice = Val(row("F_Price")) * ((modGame.FlavoreTaxPer / 100) + 1)
                    Case "2"
                        GetAdjustedPrice = Val(row("P_Price2")) * ((modGame.FlavoreTaxPer / 100) + 1)

                    Case "3"
                        GetAdjustedPrice = Val(row("P_Price3")) * ((modGame.FlavoreTaxPer / 100) + 1)
                End Select
            Else
                Select Case PriceType.Text
                    Case "1"
                        GetAdjustedPrice = Val(row("F_Price"))
                    Case "2"
                        GetAdjustedPrice = Val(row("P_Price2"))
                    Case "3"
                        GetAdjustedPrice = Val(row("P_Price3"))
                End Select
            End If
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent. The labels are then filled from the
    ''' values already set for the chosen item: its name, and dMaxDiscountForSelectedItem as the
    ''' base price that ReadTheCheckInformation parses back. sNewBarcode starts as the product ID,
    ''' and the min/max lookups use it as their key.
    ''' </summary>
    Public Sub New(Optional ByVal CostWithTax As Integer = 0)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        lblNewName.Text = sItemName
        lblFlavValue.Text = dMaxDiscountForSelectedItem.ToString("N3")
        sNewBarcode = nProductID
        Me.CostWithTax = CostWithTax
    End Sub

    ''' <summary>
    ''' Central recalculation after any change. It parses the layer and ID from the control name and
    ''' loads that flavor's limits into the text boxes, then recounts the layer. Over the maximum,
    ''' it unchecks and returns False. Under the minimum, it removes later layers. It then
    ''' recomputes prices, rebuilds the name from every checked item and, for required flavors,
    ''' opens the next layer once every layer is filled. The result is untyped, and callers compare
    ''' it with False.
    ''' </summary>
    Function DynamicCheckBox_Click(sender As Object, e As EventArgs)
        Dim clickedControl As Control = DirectCast(sender, Control)
        Dim layerNumber As Integer = ExtractLayerNumber(clickedControl.Name)
        Dim lLayerID = ExtractLayerID(clickedControl.Name)

        '
        Dim Maximum As Integer = GetMaximumForLayer(layerNumber, lLayerID)
        Dim minimum As Integer = GetMinimumForLayer(layerNumber, lLayerID)
        ' These boxes hold the rules of the last clicked flavor, and the handlers and
        ' ReadTheCheckInformation read them with CInt. When a lookup fails, both become
        ' Integer.MaxValue, so no count is over the maximum and every count is under the minimum.
        txtRequired.Text = minimum
        txtMaximum.Text = Maximum

        '
        Dim qty As Integer = 0
        For Each ctrl As Control In flpFlavors.Controls
            If TypeOf ctrl Is FlowLayoutPanel AndAlso ctrl.Name = $"flpFlavor{layerNumber}" Then
                Dim layerPanel As FlowLayoutPanel = CType(ctrl, FlowLayoutPanel)

                For Each groupCtrl As Control In layerPanel.Controls
                    If TypeOf groupCtrl Is GroupBox Then
                        Dim chk = groupCtrl.Controls.OfType(Of CheckBox)().FirstOrDefault()
                        Dim qtyInGroup = groupCtrl.Controls.OfType(Of TextBox)().FirstOrDefault()

                        If chk IsNot Nothing AndAlso qtyInGroup IsNot Nothing AndAlso chk.Checked Then
                            ' Integer.TryParse sets the value to 0 when it fails, so unreadable
                            ' quantity text adds nothing, despite the starting value of 1.
                            Dim qtyInBox As Integer = 1
                            Integer.TryParse(qtyInGroup.Text, qtyInBox)
                            qty += qtyInBox
                        End If
                    End If
                Next
            End If
        Next
        ' Assigning through the indexer adds the key if it is missing, so the layer always has a
        ' counter after this line.
        SelectedFlavorsCount(layerNumber) = qty

        ' ✅ تحقق من شرط الحد الأقصى لكل مرة
        If SelectedFlavorsCount(layerNumber) > Maximum Then
            ' Unchecking raises CheckedChanged, which calls this function again with the lower
            ' count before this call returns False.
            CType(sender, CheckBox).Checked = False
            ShowMessageFunction("MaxAllowedReached")
            Return False
        End If

        ' ✅ تحقق من الحد الأدنى وإزالة المستويات التالية
        If SelectedFlavorsCount(layerNumber) < minimum Then
            ' Example: if layer 1 falls under its minimum, the panels flpFlavor2 through
            ' flpFlavor9 are removed and disposed, while any panel numbered 10 or more stays.
            ' Walking backwards keeps the indexes valid after each RemoveAt.
            For i As Integer = flpFlavors.Controls.Count - 1 To 0 Step -1
                Dim ctrl = flpFlavors.Controls(i)
                If TypeOf ctrl Is FlowLayoutPanel AndAlso ctrl.Name.StartsWith("flpFlavor") Then
                    For j = 1 To 8
                        Dim layerNo As Integer
                        If Integer.TryParse(ctrl.Name.Replace("flpFlavor", ""), layerNo) Then
                            If layerNo = (layerNumber + (j)) Then
                                flpFlavors.Controls.RemoveAt(i)
                                ctrl.Dispose()
                            End If

                        End If
                    Next

                End If
            Next
        End If

        ' The checked flavours' prices make the total that DoneSave hands back (ReadTheCheckInformation).
        ReadTheCheckInformation()
        ' 🧩 بناء النكهة المختارة
        lblNewName.Text = ""

        ' This overwrites the name that ReadTheCheckInformation just wrote into lblNewName. Items
        ' are listed in panel order and then group order. Example: Mint at quantity 2 and Lemon at
        ' quantity 1 give "Mint × 2 - Lemon × 1 - " before the trim below.
        For Each groupboxpanels As Control In flpFlavors.Controls
            If TypeOf groupboxpanels Is FlowLayoutPanel Then
                Dim layerPanel As FlowLayoutPanel = CType(groupboxpanels, FlowLayoutPanel)
                For Each groupCtrl As Control In layerPanel.Controls
                    If TypeOf groupCtrl Is GroupBox Then
                        Dim cbx = groupCtrl.Controls.OfType(Of CheckBox)().FirstOrDefault()
                        Dim qtyBox = groupCtrl.Controls.OfType(Of TextBox)().FirstOrDefault()

                        If cbx IsNot Nothing AndAlso cbx.Checked Then
                            Dim qtyVal As Integer = 1
                            If qtyBox IsNot Nothing Then
                                Integer.TryParse(qtyBox.Text, qtyVal)
                            End If
                            lblNewName.Text &= $"{cbx.Text} × {qtyVal} - "
                        End If
                    End If
                Next
            End If

        Next


        ' إزالة اي رمز في نهاية الاسم
        If lblNewName.Text.EndsWith(" - ") Then
            ' Removes exactly the three characters of the final separator.
            lblNewName.Text = lblNewName.Text.Substring(0, lblNewName.Text.Length - 3)
        End If

        ' Skipped when CreateFlavorsNew found RequiredFlavor 0, because then every layer was
        ' loaded at the start.
        If (IsNotRequierd = False) Then
            ' 🚀 تحقق من امتلاء كل الطبقات بشكل صحيح
            Dim allFilled As Boolean = True
            ' For each layer counted so far, the minimum is looked up with flavor ID 0. A lookup
            ' that finds no row returns Integer.MaxValue, which counts as not filled and stops the
            ' next layer from opening.
            For Each layerKey In SelectedFlavorsCount.Keys
                Dim requiredMin As Integer = GetMinimumForLayer(layerKey, 0)

                If SelectedFlavorsCount(layerKey) < requiredMin Then
                    allFilled = False
                    Exit For
                End If
            Next

            ' ✅ إنشاء طبقة جديدة إذا كانت جميع الطبقات تم اختيارها بشكل كامل
            If allFilled Then
                ' The next layer is built only if no panel with its number exists yet. The number
                ' is parsed from the panel name, as in CreateFlavorsNewByLevel.
                Dim _alreadyExists As Boolean = False
                For Each ctrl As Control In flpFlavors.Controls
                    If TypeOf ctrl Is FlowLayoutPanel Then
                        Dim panelName As String = ctrl.Name
                        If panelName.StartsWith("flpFlavor") Then
                            Dim existingLayer As Integer = 0
                            If Integer.TryParse(panelName.Replace("flpFlavor", ""), existingLayer) Then
                                If existingLayer = (layerNumber + 1) Then
                                    _alreadyExists = True
                                    Exit For ' تم العثور عليه
                                End If
                            End If
                        End If
                    End If
                Next

                If Not _alreadyExists Then
                    CreateFlavorsNewByLevel(layerNumber + 1)
                End If

            End If

        End If
        Return True
    End Function

    ''' <summary>
    ''' تستخلص رقم المعرف التسلسلي للنكهة من العنصر المحدد
    ''' </summary>
    Private Function ExtractLayerID(controlName As String) As Integer
        Try
            ' تقسيم الاسم إلى كلمات بناءً على علامة "["
            Dim parts As String() = controlName.Split("[")

            ' إزالة علامة "]" من النتيجة
            Dim layerString As String = parts(2).Substring(0, parts(2).Length - 1)


            Return CInt(layerString)
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Returns the first bracketed number. For "cbx[2][15]", parts(1) is "2]", which gives 2. A
    ''' malformed name is logged and returns 0.
    ''' </summary>
    Private Function ExtractLayerNumber(controlName As String) As Integer
        Try
            ' صيغة الاسم: btn[X][Y]
            Dim parts As String() = controlName.Split("[")
            Dim layerString As String = parts(1).Substring(0, parts(1).Length - 1)
            Return CInt(layerString)
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Queries the layer's rules by sNewBarcode and returns RequiredFlavor from the row whose F_ID
    ''' matches. An empty table falls through, and a missing row or a conversion error is caught;
    ''' both return Integer.MaxValue. A caller that compares a count with this value therefore
    ''' treats an unknown rule as "not yet reached".
    ''' </summary>
    Private Function GetMinimumForLayer(layerNo As Integer, layerID As Integer) As Integer
        Dim dt As DataTable = Flavors.Get_InformationLayer(layerNo, sNewBarcode)
        Try
            If dt.Rows.Count > 0 Then
                Dim row = dt.Select($"F_ID = '{layerID}'")
                Return CInt(row(0)("RequiredFlavor"))

            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return Integer.MaxValue ' 🔁 لن يسبب خطأ الحد الأدنى إذا لم توجد بيانات
    End Function

    ''' <summary>
    ''' Same lookup as GetMinimumForLayer, returning MaximumFlavor. The fallback Integer.MaxValue
    ''' means no count can exceed an unknown maximum.
    ''' </summary>
    Private Function GetMaximumForLayer(layerNo As Integer, layerID As Integer) As Integer
        Dim dt As DataTable = Flavors.Get_InformationLayer(layerNo, sNewBarcode)
        Try
            If dt.Rows.Count > 0 Then
                Dim row = dt.Select($"F_ID = '{layerID}'")
                Return CInt(row(0)("MaximumFlavor"))

            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return Integer.MaxValue ' 🔁 لن يسبب خطأ الحد الأعلى إذا لم توجد بيانات
    End Function

    ''' <summary>
    ''' Lets a second radio click go through when the flavor text or price box has text: it lowers
    ''' dontclose and sets ItemClicked. Then it re-reads the selection, which can now set
    ''' readyToSave.
    ''' </summary>
    Private Sub DynamicRadioButton_Click(sender As Object, e As EventArgs)
        If txtPriceFlaver.Text <> "" Or txtFlaver.Text <> "" Then
            If dontclose = True Then
                dontclose = False
                ItemClicked = True
            End If
        End If
        ReadTheCheckInformation()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_Exit1.Click

        ' False tells the rest of the code that the form closed without saving.
        bIsSaveClick = False
        Close()
    End Sub

    ''' <summary>
    ''' Recomputes the name and price labels from the current selection. Each checked checkbox adds
    ''' "-caption" to the name and adds its label's price to the extras. A checked radio replaces
    ''' the base name, the barcode and the base price. The label then reads "base+extra… =total".
    ''' Example: base 5, extras 0.500 and 1.250, and txtPriceFlaver 2 give "5+0.500+1.250 =8.75".
    ''' DoneSave later reads the text after "=".
    ''' </summary>
    Public Sub ReadTheCheckInformation()
        sNewName = sItemName
        Dim Result As String = ""
        ' The base price is rounded to three decimals by formatting it with N3 and parsing the
        ' text back.
        Dim bFlavorPrice As Double = CDbl(dMaxDiscountForSelectedItem.ToString("N3"))
        Dim totalPrice As Double = 0
        Dim extrasText As String = ""

        ' Both text boxes must hold integer text whenever this runs, including from the key
        ' handlers; empty or non-numeric text makes CInt throw.
        Dim requiredFlavor As Integer = CInt(txtRequired.Text)
        Dim maxFlavor As Integer = CInt(txtMaximum.Text)
        Dim flavorCount As Integer = 0

        If flavorCount > requiredFlavor Then
            ShowMessageFunction("MaxAllowedReached")
            Exit Sub
        End If

        Dim readyToSave As Boolean = False
        For Each layerControl In flpFlavors.Controls
            Dim ctrl As Control = DirectCast(layerControl, Control)
            If TypeOf ctrl Is FlowLayoutPanel Then
                Dim layerPanel As FlowLayoutPanel = CType(ctrl, FlowLayoutPanel)
                For Each groupControl In layerPanel.Controls
                    If TypeOf groupControl Is GroupBox Then
                        Dim flavorGroup = DirectCast(groupControl, GroupBox)
                        For Each groupChild In flavorGroup.Controls
                            Dim subCTRL As Control = DirectCast(groupChild, Control)
                            If TypeOf subCTRL Is CheckBox Then
                                Dim cbx As CheckBox = DirectCast(subCTRL, CheckBox)

                                If cbx.Checked Then
                                    ' FlatStyle marks the state visually: System while checked,
                                    ' Flat while unchecked.
                                    cbx.FlatStyle = FlatStyle.System
                                    Result = Result & "-" & cbx.Text

                                    For Each ctrlLabel In cbx.Controls

                                        Dim lblctrl As Control = DirectCast(ctrlLabel, Control)

                                        If TypeOf lblctrl Is Label Then
                                            ' The price label is found inside the checkbox by
                                            ' name: "cbx[2][15]" becomes "lbl[2][15]".
                                            If lblctrl.Name = cbx.Name.Replace("cbx", "lbl") Then

                                                ' A "+" is stripped from the label text before it is
                                                ' appended and parsed, so a label shown as "+0.500"
                                                ' still adds 0.5.
                                                extrasText = extrasText & "+" & lblctrl.Text.Replace("+", "")
                                                totalPrice = totalPrice + CDbl(lblctrl.Text.Replace("+", "").Trim)
                                            End If
                                        End If
                                    Next

                                Else
                                    cbx.FlatStyle = FlatStyle.Flat
                                End If
                            End If

                            If TypeOf subCTRL Is RadioButton Then
                                Dim rbn As RadioButton = DirectCast(subCTRL, RadioButton)

                                If rbn.Checked Then
                                    rbn.FlatStyle = FlatStyle.System


                                    sNewName = rbn.Text
                                    ' Radio names are split on "]". "rbn[2][15]" gives "rbn[2",
                                    ' "[15" and "", so Layer is 2 and ID is 15.
                                    Dim Layer As Integer = rbn.Name.Split("]")(0).Replace("rbn[", "")
                                    Dim ID As Integer = rbn.Name.Split("]")(1).Replace("]", "").Replace("[", "")

                                    ' The matching row's F_Barcode becomes sNewBarcode, so later
                                    ' min/max lookups and the saved barcode follow the chosen
                                    ' radio flavor.
                                    For n = 0 To dtFlavors.Rows.Count - 1

                                        If dtFlavors.Rows(n)("F_Layer") = Layer AndAlso dtFlavors.Rows(n)("F_ID") = ID Then
                                            sNewBarcode = dtFlavors.Rows(n)("F_Barcode")
                                        End If

                                    Next


                                    ' Unlike the checkbox labels, a radio's label is looked for
                                    ' among the group box's controls. Its text replaces the base
                                    ' price.
                                    For Each ctrlLabel In flavorGroup.Controls

                                        Dim lblctrl As Control = DirectCast(ctrlLabel, Control)

                                        If TypeOf lblctrl Is Label Then
                                            If lblctrl.Name = rbn.Name.Replace("rbn", "lbl") Then
                                                bFlavorPrice = lblctrl.Text
                                            End If
                                        End If
                                    Next

                                Else
                                    rbn.FlatStyle = FlatStyle.Flat
                                End If

                                ' This runs for every RadioButton, checked or not, so any typed
                                ' flavor text or price holds back saving until
                                ' DynamicRadioButton_Click sets ItemClicked.
                                If (txtPriceFlaver.Text <> "" Or txtFlaver.Text <> "") And ItemClicked = False Then
                                    dontclose = True
                                End If
                                If dontclose = False Then
                                    readyToSave = True
                                End If
                            End If

                        Next
                    End If
                Next


            End If
        Next

        ' Decides the name prefix. A non-empty ComboNameForFlaver is put in front with "_", unless
        ' both it and sNewName start with "*C". Example: combo "*CX", name "Tea", Result "-Mint"
        ' and txtFlaver "hot" give "*CX_Tea-Mint_hot".
        If ComboNameForFlaver <> "" Then
            If ComboNameForFlaver.StartsWith("*C") Then
                If sNewName.StartsWith("*C") = False Then
                    lblNewName.Text = ComboNameForFlaver + "_" + sNewName + Result + "_" + txtFlaver.Text
                Else
                    lblNewName.Text = sNewName + Result + "_" + txtFlaver.Text
                End If
            Else
                lblNewName.Text = ComboNameForFlaver + "_" + sNewName + Result + "_" + txtFlaver.Text
            End If
        Else
            lblNewName.Text = sNewName + Result + "_" + txtFlaver.Text
        End If
        ' A base price of 0 asks frm_EnterPrice for a price. A result over 99999 shows a message
        ' and exits before lblFlavValue is updated, so the label keeps its earlier text.
        If bFlavorPrice = 0 Then
            Using props = New frm_EnterPrice
                Dim get_Result = props.returnVlue.ToString

                ' get_Result is a String, so VB converts it to a number for this comparison; text
                ' that is not numeric makes the conversion throw.
                If get_Result > 99999 Then

                    Dim msg As New frm_Msg(ChangeMessages("Youhaveenteredbarcodeinsteadofthesaleprice"), False, 0)
                    msg.ShowDialog()
                    Exit Sub
                End If
                bFlavorPrice = get_Result
            End Using
        End If
        lblFlavValue.Text = bFlavorPrice & extrasText & " =" & bFlavorPrice + totalPrice + Val(txtPriceFlaver.Text)

        ' readyToSave is set only on the RadioButton path, so checkbox selections never trigger
        ' DoneSave from here.
        If readyToSave = True Then
            If LayerIndex - 1 = 1 Then
                DoneSave()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Parses a "prefix[layer][id]" name with the same rules as ExtractLayerNumber and
    ''' ExtractLayerID. For "cbx[3][7]" it passes 3 and 7 on. Any parse or lookup failure is only
    ''' logged.
    ''' </summary>
    Private Sub Get_LayerButtonChecked(ByVal controlName As String)
        Dim splted() = controlName.Split("[")

        Dim lyaerno As Integer = 0
        Dim lyaerIDno As Integer = 0
        Try

            For n = 0 To splted.Length - 1
                Debug.Print(splted(n))
                Dim leng As Integer = splted(n).Length
                If n = 1 Then
                    lyaerno = CInt(splted(n).Substring(0, leng - 1))
                End If
                If n = 2 Then
                    lyaerIDno = CInt(splted(n).Substring(0, leng - 1))
                End If
            Next

            Get_RequiredAndMaximumForLayer(lyaerno, lyaerIDno)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The boxes are enabled just long enough to take the new values and repaint, then disabled so
    ''' the user cannot edit the rules. If no row matches F_ID, the exception is logged and the
    ''' previous values stay.
    ''' </summary>
    Private Sub Get_RequiredAndMaximumForLayer(ByVal layerNo As Integer, ByVal layerID As Integer)

        Try
            Dim dt As DataTable = Flavors.Get_InformationLayer(layerNo, sNewBarcode)
            Dim row As DataRow() = dt.Select("F_ID = '" & layerID & "'")
            txtRequired.Enabled = True : txtMaximum.Enabled = True

            txtRequired.Text = row(0)("RequiredFlavor")
            txtMaximum.Text = row(0)("MaximumFlavor")
            txtRequired.Refresh()
            txtMaximum.Refresh()


            txtRequired.Enabled = False : txtMaximum.Enabled = False
        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Checks every counted layer against every row of that layer's rule table, and each row's
    ''' RequiredFlavor must be met. Example: rows requiring 2 and 1 with a count of 1 fail on the
    ''' first row, show MinFlavorRequired and stop before DoneSave. An exception for one layer is
    ''' logged, and that layer is skipped.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        For Each layerNo As Integer In SelectedFlavorsCount.Keys
            Dim dt As DataTable = Flavors.Get_InformationLayer(layerNo, sNewBarcode)
            Try
                If dt.Rows.Count > 0 Then
                    For i As Integer = 0 To dt.Rows.Count - 1

                        Dim requiredFlavor As Integer = dt.Rows(i)("RequiredFlavor")
                        If SelectedFlavorsCount(layerNo) < requiredFlavor Then
                            ShowMessageFunction("MinFlavorRequired")
                            Exit Sub
                        End If
                    Next
                End If
            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try
        Next


        DoneSave()
    End Sub


    ''' <summary>
    ''' Copies the labels into the public results and closes. The trailing "_" is removed only when
    ''' the first underscore is the last character. For example, "Tea-Mint_" (empty txtFlaver)
    ''' becomes "Tea-Mint", while "*CX_Tea_" keeps both underscores. TotalFlavors takes the text
    ''' after "=". If there is no "=", the fallback resets sNewBarcode to the product ID and
    ''' converts the whole label text instead.
    ''' </summary>
    Private Sub DoneSave()
        bIsSaveClick = True
        Try

            If lblNewName.Text.IndexOf("_") = lblNewName.Text.Length - 1 Then
                lblNewName.Text = lblNewName.Text.Replace("_", "")
            End If
            sNewName = lblNewName.Text
            TotalFlavors = lblFlavValue.Text.Split("=")(1)
        Catch ex1 As Exception
            Try
                sNewBarcode = nProductID
                TotalFlavors = lblFlavValue.Text
                Close()
            Catch ex As Exception
                Close()
            End Try
        End Try

        Close()
    End Sub
    ''' <summary>
    ''' Escape on the Save button closes without running DoneSave, so bIsSaveClick is not set to
    ''' True here.
    ''' </summary>
    Private Sub btnSave_KeyUp(sender As Object, e As KeyEventArgs) Handles btn_Save.KeyUp
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' The order matters. fillBranches must populate cmbBranches before CreateFlavorsNew reads its
    ''' SelectedValue, and the tax flag must be set before GetAdjustedPrice prices the first layer.
    ''' The counters are cleared so no layer keeps a count from an earlier load.
    ''' </summary>
    Private Sub frmFlavors_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        fillBranches(cmbBranches, CompID, LocalBranchNo, lbl_BranchD)
        CompanyIncludeTax = IsCompanyIncludeTax()

        ' ✅ تنظيف العدادات قبل بدء الإعداد
        SelectedFlavorsCount.Clear()

        CreateFlavorsNew(1)
        SystemAutoRepair()
        ChangeLanguage(Me)
        txtFlaver.Focus()
    End Sub

    ''' <summary>
    ''' Reads one column of the company's first row and converts its text with CBool, so it must
    ''' hold "True", "False" or a number. With no company row, the result is False, and
    ''' GetAdjustedPrice then adds tax to every flavor price.
    ''' </summary>
    Private Function IsCompanyIncludeTax() As Boolean
        Dim ds = Company.GetCompanyInformations_ByID(CompID)
        If ds.Tables(0).Rows.Count > 0 Then
            Return CBool(ds.Tables(0).Rows(0)(10).ToString())
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Places the form by hand. With bSysIsAutoRepair, only the top edge moves to y 0 and x is
    ''' kept; otherwise the form goes to the top-left corner.
    ''' </summary>
    Private Sub SystemAutoRepair()
        If bSysIsAutoRepair = True Then
            StartPosition = FormStartPosition.Manual

            Location = New Point(Location.X, 0)
        Else
            StartPosition = FormStartPosition.Manual
            Location = New Point(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Every key release recomputes the labels, so the "_text" suffix of the name follows txtFlaver
    ''' as it is typed.
    ''' </summary>
    Private Sub txtFlaver_KeyUp(sender As Object, e As KeyEventArgs) Handles txtFlaver.KeyUp
        ReadTheCheckInformation()
    End Sub

    Private Sub txtPriceFlaver_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPriceFlaver.KeyPress
        ' Filters the keys through numeric_ with ValidType.Dob before they reach the price box.
        numeric_(txtPriceFlaver, e, ValidType.Dob)
    End Sub
    Private Sub txtPriceFlaver_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPriceFlaver.KeyUp
        ReadTheCheckInformation()
    End Sub

    ''' <summary>
    ''' Opens the keypad dialog and writes its result into the price box only when the result is
    ''' above 0. The labels are then recomputed, so the typed price adds to the total.
    ''' </summary>
    Private Sub txtPriceFlaver_Click(sender As Object, e As EventArgs) Handles txtPriceFlaver.Click
        Dim frm As New frm_KeybadFlavor
        Using props = New frm_KeybadFlavor
            props.ShowDialog()
            Dim get_Result = props.returnVlue.ToString
            If get_Result > 0 Then
                txtPriceFlaver.Text = get_Result
            End If
            props.Dispose()
        End Using

        ReadTheCheckInformation()
    End Sub

    ''' <summary>
    ''' Plays three 1100 Hz tones through Console.Beep (frequency, duration): two of 200 ms and one
    ''' of 600 ms.
    ''' </summary>
    Private Sub CheckPrice2()
        Console.Beep(1100, 200)
        Console.Beep(1100, 200)
        Console.Beep(1100, 600)
    End Sub
    Private Sub lblFlavValue_Click(sender As Object, e As EventArgs) Handles lblFlavValue.Click

    End Sub
End Class
