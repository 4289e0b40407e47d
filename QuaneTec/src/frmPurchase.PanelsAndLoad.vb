' Builds the purchase form's touch panels and prepares the form when it loads. The Load handler
' reads the company tax flag and the sales point, then loads the settings array and applies its
' colours, then fills the group panel and binds the supplier, invoice-tax and price-type lists.
' Each group or item row becomes a button with a caption label, laid out right to left, six per
' row. The settings array filled by fillFromColors supplies the colour indexes that both panels
' use, so it must be loaded before either panel is built. The item panel also depends on StoreNo,
' which the Load handler sets.
Imports System.IO
Imports POSBuissnes
Imports POSDataAccess

Partial Public Class frmPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the groups for the local branch and company and adds one button and one caption label
    ''' per row to groupItemPNL. Groups flagged IsCombo are shown but get no click handler.
    ''' </summary>
    Private Sub CreateGroupAndAddToPanel()
        ' Column 0 sits at X 475 and each later column is 95 px further left. Rows are 75 px
        ' apart, starting 5 px from the top.
        Dim DistanceBetweenBtnX = 475
        Dim DistanceBetweenBtnY = 5

        Dim posX As Integer = 0
        Dim x As New Rest
        Dim resTable As DataTable = x.dtGetGroupOfItems(variables.LocalBranchNo, variables.CompID)
        groupItemPNL.VerticalScroll.Visible = False
        If resTable.Rows.Count <> 0 Then

            Dim CountRow = resTable.Rows.Count - 1
            For i = 0 To CountRow
                ' posX cycles 0 to 5, so a row holds six buttons, and the seventh group wraps back
                ' to the right-hand edge.
                If posX = 6 Then
                    posX = 0
                End If
                Dim n As New Button
                ' An empty image name, or any failure to load the file from the Images folder
                ' under mypath, leaves a standard-style button with no picture.
                If resTable.Rows(i)("Sub_Cat_Image").ToString.Length > 0 Then
                    Try
                        Dim bm = Image.FromFile(mypath.FullName + "\Images\" & resTable.Rows(i)("Sub_Cat_Image"))
                        n.BackgroundImage = bm
                        n.BackgroundImageLayout = ImageLayout.Stretch
                        n.FlatStyle = FlatStyle.Flat
                    Catch
                        n.FlatStyle = FlatStyle.Standard
                    End Try
                Else
                    n.FlatStyle = FlatStyle.Standard
                End If

                n.Font = New System.Drawing.Font("Aharoni", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                n.ForeColor = System.Drawing.Color.White
                ' The button's Name is the raw group ID, and its label is "lbl" plus the same ID,
                ' so a button and its caption can be matched by ID.
                n.Name = resTable.Rows(i)("Sub_Cat_ID")
                n.Size = New System.Drawing.Size(75, 61)
                n.TextAlign = ContentAlignment.BottomRight
                n.UseVisualStyleBackColor = True



                Dim lb As New Label
                lb.Font = New System.Drawing.Font("Aharoni", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                lb.Name = "lbl" & resTable.Rows(i)("Sub_Cat_ID")
                lb.Size = New System.Drawing.Size(75, 14)
                lb.TabIndex = 36
                lb.TextAlign = ContentAlignment.MiddleCenter
                ' The label's back colour is setting 63, the same value fillFromColors gives
                ' groupItemPNL, so captions blend into the panel. arrSetting must already be
                ' loaded here.
                lb.BackColor = Color.FromArgb(arrSetting(63).ToString)
                lb.ForeColor = Color.FromArgb(arrSetting(68).ToString)
                lb.Text = resTable.Rows(i)("Sub_Cat_EDesc")

                ' Example: for i = 7, posX is 1, so the button goes to (475 − 95, 5 + 75·1) =
                ' (380, 80) and its label goes to (380, 141). For i = 0, both branches give the
                ' same point.
                If i > 0 Then

                    n.Location = New System.Drawing.Point((DistanceBetweenBtnX - 95 * posX), DistanceBetweenBtnY + 75 * (i \ 6))
                    lb.Location = New System.Drawing.Point(DistanceBetweenBtnX - 95 * posX, DistanceBetweenBtnY + 61 + 75 * (i \ 6))
                Else
                    n.Location = New System.Drawing.Point((DistanceBetweenBtnX - 95 * posX), DistanceBetweenBtnY)
                    lb.Location = New System.Drawing.Point(DistanceBetweenBtnX - 95 * posX, DistanceBetweenBtnY + 61)
                End If

                ' Combo groups get no Click handler, so pressing their button does nothing here.
                If Not resTable.Rows(i)("IsCombo") Then
                    AddHandler n.Click, AddressOf DynamicButtonGroup_Click
                End If
                groupItemPNL.Controls.Add(n)
                groupItemPNL.Controls.Add(lb)
                posX += 1
            Next
        End If
        resTable.Dispose()
        tbBarCode.Focus()
        ' Clears any pending combo name after the group panel is rebuilt.
        ComboNameForFlaver = ""
    End Sub


    ''' <summary>
    ''' Rebuilds itemOfGroupPNL from the items of ButtonGroupID in StoreNo, shaped by ReplaceP1P2.
    ''' Old controls are disposed first. Each visible item then gets a button and a price label, and
    ''' unavailable items are shown disabled.
    ''' </summary>
    Private Sub CreateItemOfGroupAndAddToPanel()
        itemOfGroupPNL.VerticalScroll.Visible = False

        Dim resTable As New DataTable
        oPur = New Purchase
        resTable = oPur.dtGetItemsOfGroup(ButtonGroupID, StoreNo, ReplaceP1P2)
        Dim DistanceBetweenBtnX = 475
        Dim DistanceBetweenBtnY = 3

        Dim posX As Integer = 0
        ' The controls are copied to an array and the panel is cleared before disposing, so the
        ' loop never walks a collection that changes as controls are removed.
        Dim oldControls(itemOfGroupPNL.Controls.Count - 1) As Control
        itemOfGroupPNL.Controls.CopyTo(oldControls, 0)
        Dim panelFont As Font = itemOfGroupPNL.Font
        itemOfGroupPNL.Controls.Clear()
        For Each oldCtl As Control In oldControls
            ' Each old button and label owns a Font and possibly an image loaded from a file, so
            ' these are released with the control. The panel's own font and Control.DefaultFont
            ' are shared, so they are skipped.
            Dim oldImg As Image = oldCtl.BackgroundImage
            Dim oldFont As Font = oldCtl.Font
            oldCtl.Dispose()
            If oldImg IsNot Nothing Then oldImg.Dispose()
            If oldFont IsNot Nothing AndAlso oldFont IsNot panelFont AndAlso oldFont IsNot Control.DefaultFont Then oldFont.Dispose()
        Next

        If resTable.Rows.Count <> 0 Then
            ' Starts at −1 so the first visible item gets slot 0. Rows with P_IsVisible false take
            ' no grid slot.
            Dim CountVisibleItems As Integer = -1
            Dim CountRow As Integer = resTable.Rows.Count - 1
            For i = 0 To CountRow
                If resTable.Rows(i)("P_IsVisible") Then
                    CountVisibleItems += 1
                    If posX = 6 Then
                        posX = 0
                    End If
                    Dim n As New Button 'create button for every itme
                    If resTable.Rows(i)("P_ImagePath").ToString.Length > 0 Then
                        Try
                            Dim bm = Image.FromFile(mypath.FullName + "\Images\" & resTable.Rows(i)("P_ImagePath"))
                            n.BackgroundImage = bm
                            n.BackgroundImageLayout = ImageLayout.Stretch
                            n.FlatStyle = FlatStyle.Flat
                        Catch
                            n.FlatStyle = FlatStyle.Standard
                        End Try
                    Else
                        n.FlatStyle = FlatStyle.Standard
                    End If

                    n.Font = New System.Drawing.Font("Aharoni", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    ' The button text colour comes from setting 93. The button caption is the
                    ' Arabic or English description, depending on the interface language.
                    n.ForeColor = System.Drawing.Color.FromArgb(arrSetting(93).ToString)
                    n.Name = "btn" & resTable.Rows(i)("P_ID").ToString
                    n.Size = New System.Drawing.Size(75, 75)


                    If InterfaceLanguage = InterfaceArabic Then
                        n.Text = resTable.Rows(i)("P_ADesc")
                    Else
                        n.Text = resTable.Rows(i)("P_EDesc")
                    End If

                    n.TextAlign = ContentAlignment.BottomCenter
                    n.UseVisualStyleBackColor = True


                    'create label for every itme
                    Dim lb As New Label
                    lb.Font = New System.Drawing.Font("Aharoni", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    lb.Size = New System.Drawing.Size(75, 18)
                    lb.TabIndex = 36
                    lb.Name = "lbl" & resTable.Rows(i)("P_ID")
                    ' With ReplaceP1P2 False, the label shows P_Cost, multiplied by 1 + P_Tax when
                    ' chkCostWithOutTax is checked. Example: cost 10 and tax 0.15 give "11.500"
                    ' (format N3).
                    If ReplaceP1P2 = False Then
                        If chkCostWithOutTax.Checked = True Then
                            lb.Text = Val(resTable.Rows(i)("P_Cost") * (1 + Val(resTable.Rows(i)("P_Tax")))).ToString("N3")
                        Else
                            lb.Text = Val(resTable.Rows(i)("P_Cost")).ToString("N3")
                        End If
                    Else
                        ' When ReplaceP1P2 is set and typePrice is 3, the price is INumber3 from
                        ' the product's row returned by GetEncryptProducts. If no row comes back,
                        ' the label stays empty.
                        If typePrice = 3 Then
                            Dim dt As New DataTable
                            Try
                                dt = Product.GetEncryptProducts(resTable.Rows(i)("P_ID").ToString)
                                If dt.Rows.Count > 0 Then
                                    If chkCostWithOutTax.Checked = True Then
                                        lb.Text = (Val(dt.Rows(0)("INumber3").ToString) * (1 + Val(resTable.Rows(i)("P_Tax")))).ToString("N3")
                                    Else
                                        lb.Text = Val(dt.Rows(0)("INumber3")).ToString("N3")
                                    End If
                                End If
                            Catch ex As Exception
                                ' A failure is shown in a message dialog for that item only, and
                                ' the loop carries on with the next rows.
                                Dim frm As New frm_Msg(Err.Description, False, 0)
                                frm.ShowDialog()
                            End Try
                        Else
                            If chkCostWithOutTax.Checked = True Then
                                lb.Text = Val(resTable.Rows(i)("P_Cost") * (1 + Val(resTable.Rows(i)("P_Tax")))).ToString("N3")
                            Else
                                lb.Text = Val(resTable.Rows(i)("P_Cost")).ToString("N3")
                            End If
                        End If
                    End If

                    lb.TextAlign = ContentAlignment.MiddleCenter
                    ' Inactive items keep their grid slot but are disabled and silver, and their
                    ' price label is replaced by "Not available" or, for a non-English interface,
                    ' its Arabic text.
                    If Not Convert.ToBoolean(resTable.Rows(i)("P_IsActive")) Then
                        n.Enabled = False
                        n.FlatStyle = FlatStyle.Standard
                        n.BackColor = Color.Silver
                        If InterfaceLanguage = InterfaceEnglish Then
                            lb.Text = "Not available"
                        Else
                            lb.Text = "غير متوفر"
                        End If
                        lb.ForeColor = Color.Gray
                    End If
                    ' Example: for the ninth visible item (CountVisibleItems 8), posX is 2, so the
                    ' button goes to (475 − 190, 3 + 90·1) = (285, 93) and its label goes to (285,
                    ' 163).
                    If CountVisibleItems > 0 Then

                        n.Location = New System.Drawing.Point((DistanceBetweenBtnX - 95 * posX), DistanceBetweenBtnY + 90 * (CountVisibleItems \ 6))
                        lb.Location = New System.Drawing.Point(DistanceBetweenBtnX - 95 * posX, DistanceBetweenBtnY + 70 + 90 * (CountVisibleItems \ 6))
                    Else
                        n.Location = New System.Drawing.Point(DistanceBetweenBtnX - 90 * posX, DistanceBetweenBtnY)
                        lb.Location = New System.Drawing.Point(DistanceBetweenBtnX - 90 * posX, DistanceBetweenBtnY + 70)

                    End If
                    itemOfGroupPNL.Controls.Add(n)
                    itemOfGroupPNL.Controls.Add(lb)
                    ' The handler is attached to every visible button, but disabled buttons raise
                    ' no Click while they stay disabled.
                    AddHandler n.Click, AddressOf DynamicButtonItems_Click

                    posX += 1
                    ' The panel colours are applied after the inactive state is set; inactive
                    ' items keep the gray text.
                    lb.BackColor = Color.FromArgb(arrSetting(64).ToString)
                    If Convert.ToBoolean(resTable.Rows(i)("P_IsActive")) Then
                        lb.ForeColor = Color.FromArgb(arrSetting(65).ToString)
                    End If
                End If
            Next

        End If
        resTable.Dispose()
        tbBarCode.Focus()
        ' The change labels are hidden whenever the item panel is rebuilt.
        lblChange.Visible = False
        lblChangeValue.Visible = False
        ComboNameForFlaver = ""
    End Sub

    ''' <summary>
    ''' Binds the price-type combo to the list from Rest.GetPriceType. The shown text follows the
    ''' interface language, and SelectedValue is Price_ID.
    ''' </summary>
    Private Sub FillTypePrice()
        cmbTypePrice.DataSource = Rest.GetPriceType(False)
        If InterfaceLanguage = InterfaceArabic Then
            cmbTypePrice.DisplayMember = "PriceDecAr"
        Else
            cmbTypePrice.DisplayMember = "PriceDecEn"
        End If
        cmbTypePrice.ValueMember = "Price_ID"
    End Sub

    ''' <summary>
    ''' The order of steps matters. PointNumber must be set before fillFromColors reads the settings
    ''' for that point, and the settings must be loaded before CreateGroupAndAddToPanel uses colour
    ''' indexes 63 and 68.
    ''' </summary>
    Private Sub frmFrontOffice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ds = Company.GetCompanyInformations_ByID(1)
        If ds.Tables(0).Rows.Count > 0 Then
            ' Takes column index 10 of the first row of company 1 as the company's include-tax
            ' value, stored as text. If no row is returned, the previous value stays.
            CompanyIncludeTax = ds.Tables(0).Rows(0).Item(10).ToString
        End If
        Dim dtPointSales As DataTable = Expense.SelectAll_PointSales(LocalBranchNo, CompID)
        ' At least one point-of-sale row is required. The first row's Point_ID becomes
        ' PointNumber.
        PointNumber = CInt(dtPointSales.Rows(0).Item("Point_ID").ToString)

        fillFromColors()
        nformationOFOrdersGV.DataSource = dtsAllTable.Tables(0)

        CreateGroupAndAddToPanel()
        dtInformation = New DataTable
        oHold_Table = New Hold_Table


        cmbSuppliersNames.DataSource = Supplier.GetAll_SupplierInformations(0).Tables(0)

        cmbSuppliersNames.DisplayMember = "Sup_Name"
        cmbSuppliersNames.ValueMember = "Sup_ID"

        ' The handler is attached only after DataSource and the members are set, so selection
        ' changes raised by the binding itself don't reach it.
        AddHandler cmbSuppliersNames.SelectedIndexChanged, AddressOf cmdCustumerName_SelectedValueChanged

        If DisplayCustomerScreen = True Then
            ofrmOrderInformation.Show()
        End If
        tbBarCode.Focus()

        dtInformation.Dispose()


        FillAllSettings()

        ' Two fixed choices, taxable first, in the interface language. Index 0 makes a taxable
        ' invoice the default.
        With cmbInvoiceTax
            If InterfaceLanguage = InterfaceArabic Then
                .Items.Add("فاتورة ضريبية")
                .Items.Add("فاتورة غير ضريبية")
            Else
                .Items.Add("Taxable Invoice")
                .Items.Add("Not Taxable Invoice")
            End If
            .SelectedIndex = 0
        End With
        oPur = New Purchase
        ' StoreNo is needed before the item panel can be built for a group.
        StoreNo = Purchase.GetPurchasesStore
        FillTypePrice()

        If bSysIsAutoRepair Then
            ' With bSysIsAutoRepair set, the form keeps its X position but is pinned to the top of
            ' the screen.
            StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If

    End Sub

    ''' <summary>
    ''' Loads the settings for this point, branch and company into arrSetting and colours the form
    ''' from it. It then sets the order-numbering flag, writes the date and time labels, and chooses
    ''' which unit-price column the grid shows.
    ''' </summary>
    Private Sub fillFromColors()
        bCompUnderTaxStatuse = Company.bCompUnderTaxStatuse()

        arrSetting = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        ' Each colour setting is a numeric ARGB value stored as text, converted to Integer for
        ' Color.FromArgb. Setting 81 is reused for the grid background and both change labels, 73
        ' and 74 colour the totals area, and 72 is the text colour of the side buttons and the
        ' clock labels.
        TableLayoutPanel1.BackColor = Color.FromArgb(arrSetting(57).ToString) '57'

        nformationOFOrdersGV.BackgroundColor = Color.FromArgb(arrSetting(81).ToString)
        nformationOFOrdersGV.RowsDefaultCellStyle.ForeColor = Color.FromArgb(arrSetting(58).ToString)
        nformationOFOrdersGV.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(arrSetting(59).ToString)
        nformationOFOrdersGV.RowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(arrSetting(60).ToString)
        nformationOFOrdersGV.AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(arrSetting(61).ToString)
        nformationOFOrdersGV.RowsDefaultCellStyle.BackColor = Color.FromArgb(arrSetting(77).ToString)
        nformationOFOrdersGV.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(arrSetting(78).ToString)
        nformationOFOrdersGV.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(arrSetting(79).ToString)
        nformationOFOrdersGV.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(arrSetting(80).ToString)

        lblChange.ForeColor = Color.FromArgb(arrSetting(62).ToString) '62'
        lblChange.BackColor = Color.FromArgb(arrSetting(81).ToString) '81'
        lblChangeValue.ForeColor = Color.FromArgb(arrSetting(62).ToString) '62'
        lblChangeValue.BackColor = Color.FromArgb(arrSetting(81).ToString) '81'
        groupItemPNL.BackColor = Color.FromArgb(arrSetting(63).ToString) ' '63
        itemOfGroupPNL.BackColor = Color.FromArgb(arrSetting(64).ToString)
        Panel2.BackColor = Color.FromArgb(arrSetting(69).ToString)
        Panel5.BackColor = Color.FromArgb(arrSetting(71).ToString) '71'
        Panel5.ForeColor = Color.FromArgb(arrSetting(72).ToString) ' '72
        Panel6.BackColor = Color.FromArgb(arrSetting(73).ToString) '73'
        SUBTOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString) ' 73
        lblSubTotal.BackColor = Color.FromArgb(arrSetting(73).ToString) ' 73
        TAXTOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString) '73'
        lblTAXTOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString) '73'
        lblDISCUNTTOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString) ' 73
        lblSERVICETOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString) ' 73
        SUBTOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lblSubTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        TAXTOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lblTAXTOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lblDISCUNTTOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lblSERVICETOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        btnTotal.BackColor = Color.FromArgb(arrSetting(75).ToString) '75=backcolor of button payment
        btnTotal.ForeColor = Color.FromArgb(arrSetting(76).ToString) '76='forecolor'

        btnFlavors.ForeColor = Color.FromArgb(arrSetting(72).ToString) ' '72''' fromcolor of button flavors
        btnPrintLastInvoice.ForeColor = Color.FromArgb(arrSetting(72).ToString) ' '72''' fromcolor of button print last invoice
        btnHold.ForeColor = Color.FromArgb(arrSetting(72).ToString) ' '72''' fromcolor of button print hold
        btnSearchAboutItemByName.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btnOpenCash.ForeColor = Color.FromArgb(arrSetting(72).ToString) '  ' fromcolor of button print openCash ' '72'
        lblTime.ForeColor = Color.FromArgb(arrSetting(72).ToString) ' ' fromcolor time ' '72'
        lblDay.ForeColor = Color.FromArgb(arrSetting(72).ToString) ' ' fromcolor day '72
        lblDayName.ForeColor = Color.FromArgb(arrSetting(72).ToString) ' ' fromcolor nameday '72'
        chkCostWithOutTax.ForeColor = Color.FromArgb(arrSetting(72).ToString) '72'

        ' Setting 87 must convert to a Boolean, or CBool throws.
        OrderNumberingMethode = CBool(arrSetting(87).ToString)

        lblDay.Text = CStr(Date.Now.Date)
        lblDayName.Text = Date.Now.DayOfWeek.ToString
        ' Hours and minutes are padded to two digits, so 9:05 is shown as "09:05".
        If Date.Now.Hour.ToString.Length > 1 Then
            lblTime.Text = CStr(Date.Now.Hour)
        Else
            lblTime.Text = "0" & CStr(Date.Now.Hour)
        End If
        If Date.Now.Minute.ToString.Length > 1 Then
            lblTime.Text &= ":" & CStr(Date.Now.Minute)
        Else
            lblTime.Text &= ":0" & CStr(Date.Now.Minute)
        End If

        'Price type handle
        If arrSetting(92) = 0 Then
            ' When setting 92 is 0, the grid shows the UnitPriceWithTDS column instead of Column2
            ' and marks prices as tax-inclusive. Any other value does the reverse.
            nformationOFOrdersGV.Columns("Column2").Visible = False
            nformationOFOrdersGV.Columns("UnitPriceWithTDS").Visible = True
            bPriceTypeIsWithTax = True
        Else
            nformationOFOrdersGV.Columns("Column2").Visible = True
            nformationOFOrdersGV.Columns("UnitPriceWithTDS").Visible = False
            bPriceTypeIsWithTax = False
        End If
    End Sub

End Class
