' Paints the front-office sales form from stored settings and loads a few display and behaviour
' values. fillFromColors fetches one settings array for the current point, company and branch,
' then reads entries by fixed index: most become ARGB colours for the grid, panels, labels and
' keypad buttons. Later entries set the order numbering method, the transfer server value, the
' date and time labels and which price column the order grid shows. The grid field must be created
' before the method runs, and the settings array has to hold every index it reads.
Imports POSBuissnes
Imports POSDataAccess

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers can bind to it with Handles clauses. fillFromColors reads
    ''' its columns and styles, so it must be assigned before that method runs.
    ''' </summary>
    Public WithEvents nformationOFOrdersGV As DataGridView

    Private Sub fillFromColors()
        ' Replaces the form's arrSetting on each call, so colours always reflect the settings as
        ' now stored. Each colour entry is a signed ARGB integer held as text that is implicitly
        ' converted for FromArgb. For example, "-16777216" gives opaque black because the top byte
        ' is alpha. A non-integer entry makes the conversion throw, and everything after that line
        ' is skipped.
        arrSetting = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        '1-Table Layout
        TableLayoutPanel1.BackColor = Color.FromArgb(arrSetting(57).ToString)
        '2-Grid View
        nformationOFOrdersGV.BackgroundColor = Color.FromArgb(arrSetting(81).ToString)
        ' DataGridView applies the Alternating styles to every other row. The normal and
        ' alternating fore, selection-fore, back and selection-back colours come from separate
        ' entries, 58–61 and 77–80.
        nformationOFOrdersGV.RowsDefaultCellStyle.ForeColor = Color.FromArgb(arrSetting(58).ToString)
        nformationOFOrdersGV.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(arrSetting(59).ToString)
        nformationOFOrdersGV.RowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(arrSetting(60).ToString)
        nformationOFOrdersGV.AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(arrSetting(61).ToString)
        nformationOFOrdersGV.RowsDefaultCellStyle.BackColor = Color.FromArgb(arrSetting(77).ToString)
        nformationOFOrdersGV.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(arrSetting(78).ToString)
        nformationOFOrdersGV.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(arrSetting(79).ToString)
        nformationOFOrdersGV.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(arrSetting(80).ToString)
        '3-Change Label
        lbl_Change.ForeColor = Color.FromArgb(arrSetting(62).ToString)
        ' Setting 81 is also the grid background, so the change and last-invoice labels share the
        ' grid's backdrop.
        lbl_Change.BackColor = Color.FromArgb(arrSetting(81).ToString)
        '4-Last Price Label
        lbl_LastInvoiceValue.ForeColor = Color.FromArgb(arrSetting(62).ToString)
        lbl_LastInvoiceValue.BackColor = Color.FromArgb(arrSetting(81).ToString)
        '5-Change Label
        lbl_ChangeValue.ForeColor = Color.FromArgb(arrSetting(62).ToString)
        lbl_ChangeValue.BackColor = Color.FromArgb(arrSetting(81).ToString)

        '6-Tap Item Group PNL
        groupItemPNL.BackColor = Color.FromArgb(arrSetting(63).ToString)
        '7-Tap Item********** PNL
        itemOfGroupPNL.BackColor = Color.FromArgb(arrSetting(64).ToString)
        '8-Middal PNL
        Panel2.BackColor = Color.FromArgb(arrSetting(69).ToString)
        '9-btn_Total && Membership 
        Panel5.BackColor = Color.FromArgb(arrSetting(71).ToString)
        ' Setting 72 is the shared foreground colour for this panel, the action buttons, the
        ' keypad and the buffer label.
        Panel5.ForeColor = Color.FromArgb(arrSetting(72).ToString)


        '11-Labels under btn_Total 
        Panel6.BackColor = Color.FromArgb(arrSetting(73).ToString)

        ' Setting 73 is the shared background, and 74 the shared foreground, for the
        ' total-breakdown labels and the labels under the grid.
        lbl_SubTotal.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lblSubTotal.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lbl_TaxTotal.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lblTAXTOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lblDISCUNTTOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lblSERVICETOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString)

        lbl_SubTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lblSubTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lbl_TaxTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lblTAXTOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lblDISCUNTTOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString)
        lblSERVICETOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        ' The total and auto-close buttons share the 75/76 pair.
        btn_Total.BackColor = Color.FromArgb(arrSetting(75).ToString)
        btn_Total.ForeColor = Color.FromArgb(arrSetting(76).ToString)

        '12-Labels under grid btn_Total

        lbl_ItemCount.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lbl_ItemCount.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        lbl_CountETB.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lbl_CountETB.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        lbl_ETB.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lbl_ETB.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        CB_SelectAll.BackColor = Color.FromArgb(arrSetting(73).ToString)
        CB_SelectAll.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        lbl_PointCount.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lbl_PointCount.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        lblNoOfItems.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lblNoOfItems.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        lblCountOfItems.BackColor = Color.FromArgb(arrSetting(73).ToString)
        lblCountOfItems.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        ' Uses button colour 75 as its background but label colour 74 for its text.
        lbl_totalETB.BackColor = Color.FromArgb(arrSetting(75).ToString)
        lbl_totalETB.ForeColor = Color.FromArgb(arrSetting(74).ToString)

        '13-btn_CloseAuto
        btn_CloseAuto.BackColor = Color.FromArgb(arrSetting(75).ToString)
        btn_CloseAuto.ForeColor = Color.FromArgb(arrSetting(76).ToString)

        '14-btn Tafim 
        btn_Flavors.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_PrintLastInvoice.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Hold.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_SearchAboutItemByName.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_OpenCash.ForeColor = Color.FromArgb(arrSetting(72).ToString)

        lblTime.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        lblDay.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        lblDayName.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        lblInvoiceNumber.ForeColor = Color.FromArgb(arrSetting(72).ToString)

        '15-Numbers
        btn_Zero.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_One.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Two.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Three.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Four.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Five.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Six.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Siven.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Eight.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Nine.ForeColor = Color.FromArgb(arrSetting(72).ToString)


        btn_Zero.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_One.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_Two.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_Three.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_Four.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_Five.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_Six.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_Siven.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_Eight.BackColor = Color.FromArgb(arrSetting(71).ToString)
        btn_Nine.BackColor = Color.FromArgb(arrSetting(71).ToString)

        ' The back, fraction and buffer controls use the same 71/72 pair as the digit keys.
        btn_Back.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Back.BackColor = Color.FromArgb(arrSetting(71).ToString)

        btn_HalfQuarter.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_HalfQuarter.BackColor = Color.FromArgb(arrSetting(71).ToString)

        btn_Quarter.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Quarter.BackColor = Color.FromArgb(arrSetting(71).ToString)

        btn_Half.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        btn_Half.BackColor = Color.FromArgb(arrSetting(71).ToString)

        lblQtyInBuffer.ForeColor = Color.FromArgb(arrSetting(72).ToString)
        lblQtyInBuffer.BackColor = Color.FromArgb(arrSetting(71).ToString)

        '==================== Get Settings Here===========
        OrderNumberingMethode = arrSetting(87).ToString
        ' Val reads leading digits only and yields 0 for text that does not start with a number.
        PointTransferingServer = Val(arrSetting(224).ToString)
        ' Only the date part is taken here. DayOfWeek.ToString on the next line gives the enum
        ' name, such as "Monday", whatever the culture.
        lblDay.Text = Date.Now.Date
        lblDayName.Text = Date.Now.DayOfWeek.ToString
        ' The clock is read once, so the hour and minute come from the same instant.
        Dim dtNow As Date = Date.Now
        ' Pads to two digits: hour 9 and minute 5 give "09:05", while 14 and 30 stay "14:30". The
        ' text is set once here and not updated by this method.
        If dtNow.Hour.ToString.Length > 1 Then
            lblTime.Text = dtNow.Hour
        Else
            lblTime.Text = "0" & dtNow.Hour
        End If
        If dtNow.Minute.ToString.Length > 1 Then
            lblTime.Text &= ":" & dtNow.Minute
        Else
            lblTime.Text &= ":" & "0" & dtNow.Minute
        End If

        ' Setting 92 equal to 0 shows the tax-inclusive unit price column and flags prices as
        ' tax-inclusive. Any other value shows Col_Column2 and clears the flag. Both columns must
        ' exist by these names, or the lookup yields Nothing and the property set throws.
        If arrSetting(92) = 0 Then
            nformationOFOrdersGV.Columns("Col_Column2").Visible = False
            nformationOFOrdersGV.Columns("Col_UnitPriceWithTDS").Visible = True
            bPriceTypeIsWithTax = True
        Else
            nformationOFOrdersGV.Columns("Col_Column2").Visible = True
            nformationOFOrdersGV.Columns("Col_UnitPriceWithTDS").Visible = False
            bPriceTypeIsWithTax = False
        End If

        ' These run after the assignments from setting 72 above, so these four labels end up with
        ' colour 73.
        lblDay.ForeColor = Color.FromArgb(arrSetting(73).ToString)
        lblDayName.ForeColor = Color.FromArgb(arrSetting(73).ToString)
        lblInvoiceNumber.ForeColor = Color.FromArgb(arrSetting(73).ToString)
        lblTime.ForeColor = Color.FromArgb(arrSetting(73).ToString)


    End Sub

End Class
