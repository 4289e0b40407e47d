' Loads the program-settings form. FillComboSettings fills the fixed option combo boxes with text
' looked up by key through ChangeMessages. The Load handler then binds the currency and point
' lists and adds every installed printer to each printer combo. It also calls the routines that
' fill saved settings, integrations and card data. The point id, point type and water flag are
' read from one-line text files in the current directory (pos.txt, Tos.txt, water.txt).
' GetPointInfo turns the point id into the shared CallCenter value that Load then shows as a check
' box.
Imports POSBuissnes.PointOfSales
Imports System.Windows.Forms
Imports QuaneTec.modGame
Imports QuariLia
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports POSBuissnes
Imports POSBuissnes.AccountsIntegration
Imports POSBuissnes.SystemIntegration
Imports System.IO
Imports System.Web
Partial Public Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each combo is cleared before its items are added, so calling this again rebuilds the lists
    ''' rather than doubling them. Item order sets what each index means, and it is not the same
    ''' across combos. Most Active/NonActive lists put Active at index 0, but cmbA4Print,
    ''' cmbPrintInClose and CmbVideoInvoice put NonActive there. Code that reads or sets
    ''' SelectedIndex must follow each combo's own order.
    ''' </summary>
    Sub FillComboSettings()
        cmdTypeOfPriceRP.Items.Clear()
        cmdTypeOfPriceRP.Items.Add(ChangeMessages("ddlPriceWithTax"))
        cmdTypeOfPriceRP.Items.Add(ChangeMessages("ddlPriceWithoutTax"))

        cmdActivityRP.Items.Clear()
        cmdActivityRP.Items.Add(ChangeMessages("ddlActive"))
        cmdActivityRP.Items.Add(ChangeMessages("ddlNonActive"))


        cmdPrintOnOrder.Items.Clear()
        cmdPrintOnOrder.Items.Add(ChangeMessages("ddlActive"))
        cmdPrintOnOrder.Items.Add(ChangeMessages("ddlNonActive"))

        cmdTypeOfPriceIP.Items.Clear()
        ' Index 0 is the with-tax invoice price here, the reverse of cmbTypeOfInvoiceLastPrint
        ' below.
        cmdTypeOfPriceIP.Items.Add(ChangeMessages("ddlPriceWithTaxInvoice"))
        cmdTypeOfPriceIP.Items.Add(ChangeMessages("ddlPriceWithoutTaxInvoice"))

        cmdActivityKP.Items.Clear()
        cmdActivityKP.Items.Add(ChangeMessages("ddlActive"))
        cmdActivityKP.Items.Add(ChangeMessages("ddlNonActive"))

        cmbTypeOfInvoiceLastPrint.Items.Clear()
        ' Without-tax comes first here, so index 0 means without tax, unlike cmdTypeOfPriceIP.
        cmbTypeOfInvoiceLastPrint.Items.Add(ChangeMessages("ddlPriceWithoutTaxInvoice"))
        cmbTypeOfInvoiceLastPrint.Items.Add(ChangeMessages("ddlPriceWithTaxInvoice"))

        cmbPerformaInvoiceType.Items.Clear()
        ' Same reversed order as cmbTypeOfInvoiceLastPrint: index 0 is without tax.
        cmbPerformaInvoiceType.Items.Add(ChangeMessages("ddlWithoutTax"))
        cmbPerformaInvoiceType.Items.Add(ChangeMessages("ddlWithTax"))

        cmdShoTaxButton.Items.Clear()
        cmdShoTaxButton.Items.Add(ChangeMessages("ddlActive"))
        cmdShoTaxButton.Items.Add(ChangeMessages("ddlNonActive"))

        cmbA4Print.Items.Clear()
        ' NonActive is index 0 in this list, so index 1 means active.
        cmbA4Print.Items.Add(ChangeMessages("ddlNonActive"))
        cmbA4Print.Items.Add(ChangeMessages("ddlActive"))

        cmdActivityDP.Items.Clear()
        cmdActivityDP.Items.Add(ChangeMessages("ddlActive"))
        cmdActivityDP.Items.Add(ChangeMessages("ddlNonActive"))

        cmdActivityIP.Items.Clear()
        cmdActivityIP.Items.Add(ChangeMessages("ddlActive"))
        cmdActivityIP.Items.Add(ChangeMessages("ddlNonActive"))
        cmdKitchenPrinterType.Items.Clear()
        cmdKitchenPrinterType.Items.Add(ChangeMessages("ddlBySubCat"))
        cmdKitchenPrinterType.Items.Add(ChangeMessages("ddlBySettings"))

        cmdActivityHP.Items.Clear()
        cmdActivityHP.Items.Add(ChangeMessages("ddlActive"))
        cmdActivityHP.Items.Add(ChangeMessages("ddlNonActive"))
        cmbPrintInClose.Items.Clear()
        ' NonActive first again: index 0 is non-active.
        cmbPrintInClose.Items.Add(ChangeMessages("ddlNonActive"))
        cmbPrintInClose.Items.Add(ChangeMessages("ddlActive"))
        cmbOrderNumberingMethod.Items.Clear()
        cmbOrderNumberingMethod.Items.Add(ChangeMessages("ddlTabelNo"))
        cmbOrderNumberingMethod.Items.Add(ChangeMessages("ddlOrderNo"))

        cmbSalePriceType.Items.Clear()
        cmbSalePriceType.Items.Add(ChangeMessages("ddlPriceWithTax"))
        cmbSalePriceType.Items.Add(ChangeMessages("ddlPriceWithoutTax"))

        cmbOpenCashVisiblity.Items.Clear()
        cmbOpenCashVisiblity.Items.Add(ChangeMessages("ddlActive"))
        cmbOpenCashVisiblity.Items.Add(ChangeMessages("ddlNonActive"))

        cmbOpenCashType.Items.Clear()
        cmbOpenCashType.Items.Add(ChangeMessages("ddlByPrinter"))
        cmbOpenCashType.Items.Add(ChangeMessages("ddlByUSB"))

        cmdMessageType.Items.Clear()
        ' Three choices, so valid indices are 0 to 2.
        cmdMessageType.Items.Add(ChangeMessages("ddlMessages"))
        cmdMessageType.Items.Add(ChangeMessages("ddlVoices"))
        cmdMessageType.Items.Add(ChangeMessages("ddlMessagesAndVoices"))

        cmbSysIsAutoRepair.Items.Clear()
        cmbSysIsAutoRepair.Items.Add(ChangeMessages("ddlNormalCustomer"))
        cmbSysIsAutoRepair.Items.Add(ChangeMessages("ddlRepairCarCustomer"))

        cmdProductPrice.Items.Clear()
        cmdProductPrice.Items.Add(ChangeMessages("ddlPriceWithTax"))
        cmdProductPrice.Items.Add(ChangeMessages("ddlPriceWithoutTax"))

        cmdFlavorScreen.Items.Clear()
        cmdFlavorScreen.Items.Add(ChangeMessages("ddlShow"))
        cmdFlavorScreen.Items.Add(ChangeMessages("ddlHide"))

        cmbLessLimitOfRequest.Items.Clear()
        cmbLessLimitOfRequest.Items.Add(ChangeMessages("ddlActive"))
        cmbLessLimitOfRequest.Items.Add(ChangeMessages("ddlNonActive"))
        cmbShowDailyProfitAndCost.Items.Clear()
        cmbShowDailyProfitAndCost.Items.Add(ChangeMessages("ddlActive"))
        cmbShowDailyProfitAndCost.Items.Add(ChangeMessages("ddlNonActive"))

        cmdSystemType.Items.Clear()
        cmdSystemType.Items.Add(ChangeMessages("ddlWithoutHours"))
        cmdSystemType.Items.Add(ChangeMessages("ddlWithHours"))

        cmbShowZalveRexReport.Items.Clear()
        cmbShowZalveRexReport.Items.Add(ChangeMessages("ddlActive"))
        cmbShowZalveRexReport.Items.Add(ChangeMessages("ddlNonActive"))

        cmdDeceimalPlaces.Items.Clear()
        ' These two items are literal sample numbers, not ChangeMessages keys. Index 0 shows three
        ' decimal places and index 1 shows two.
        cmdDeceimalPlaces.Items.Add("1.123")
        cmdDeceimalPlaces.Items.Add("1.12")

        cmdCompanyName.Items.Clear()
        cmdCompanyName.Items.Add(ChangeMessages("ddlActive"))
        cmdCompanyName.Items.Add(ChangeMessages("ddlNonActive"))

        cmdBarcode.Items.Clear()
        cmdBarcode.Items.Add(ChangeMessages("ddlActive"))
        cmdBarcode.Items.Add(ChangeMessages("ddlNonActive"))

        cmdCode.Items.Clear()
        cmdCode.Items.Add(ChangeMessages("ddlActive"))
        cmdCode.Items.Add(ChangeMessages("ddlNonActive"))

        cmdPrice.Items.Clear()
        cmdPrice.Items.Add(ChangeMessages("ddlActive"))
        cmdPrice.Items.Add(ChangeMessages("ddlNonActive"))

        cmdPName.Items.Clear()
        cmdPName.Items.Add(ChangeMessages("ddlActive"))
        cmdPName.Items.Add(ChangeMessages("ddlNonActive"))

        cmdSaveOnPrint.Items.Clear()
        cmdSaveOnPrint.Items.Add(ChangeMessages("ddlActive"))
        cmdSaveOnPrint.Items.Add(ChangeMessages("ddlNonActive"))

        cmdPhoneNo.Items.Clear()
        cmdPhoneNo.Items.Add(ChangeMessages("ddlActive"))
        cmdPhoneNo.Items.Add(ChangeMessages("ddlNonActive"))

        cmdNote.Items.Clear()
        cmdNote.Items.Add(ChangeMessages("ddlActive"))
        cmdNote.Items.Add(ChangeMessages("ddlNonActive"))

        cmbPrintShilfTagType.Items.Clear()
        cmbPrintShilfTagType.Items.Add(ChangeMessages("ddlText"))
        cmbPrintShilfTagType.Items.Add(ChangeMessages("ddlCrystalReport"))

        cmdDesplayScreenActivity.Items.Clear()
        cmdDesplayScreenActivity.Items.Add(ChangeMessages("ddlActive"))
        cmdDesplayScreenActivity.Items.Add(ChangeMessages("ddlNonActive"))

        cmbDisplayScreenCom.Items.Clear()
        cmbDisplayScreenCom.Items.Add(ChangeMessages("ddlActive"))
        cmbDisplayScreenCom.Items.Add(ChangeMessages("ddlNonActive"))

        cmbPriceOfSaleUnit.Items.Clear()
        cmbPriceOfSaleUnit.Items.Add(ChangeMessages("ddlWithTax"))
        cmbPriceOfSaleUnit.Items.Add(ChangeMessages("ddlWithoutTax"))

        cmbShowItemOfGroup.Items.Clear()
        cmbShowItemOfGroup.Items.Add(ChangeMessages("ddlActive"))
        cmbShowItemOfGroup.Items.Add(ChangeMessages("ddlNonActive"))

        cmbShowOrderSecreen.Items.Clear()
        cmbShowOrderSecreen.Items.Add(ChangeMessages("ddlActive"))
        cmbShowOrderSecreen.Items.Add(ChangeMessages("ddlNonActive"))

        cmbBalanceCom.Items.Clear()
        cmbBalanceCom.Items.Add(ChangeMessages("ddlActive"))
        cmbBalanceCom.Items.Add(ChangeMessages("ddlNonActive"))

        CmbVideoInvoice.Items.Clear()
        ' NonActive first: index 0 is non-active.
        CmbVideoInvoice.Items.Add(ChangeMessages("ddlNonActive"))
        CmbVideoInvoice.Items.Add(ChangeMessages("ddlActive"))
    End Sub
    ''' <summary>
    ''' Sets CallCenter from the record of this station's point. The point id is the first line of
    ''' pos.txt, and it is looked up with CompID and LocalBranchNo. The file read sits outside the
    ''' Try, so an error opening pos.txt reaches the caller instead of resetting CallCenter.
    ''' </summary>
    Private Sub GetPointInfo()
        'local point info
        Dim strPointID As String
        Dim ReadPointID As New StreamReader(Directory.GetCurrentDirectory & "\pos.txt")
        strPointID = ReadPointID.ReadLine
        ReadPointID.Close()
        Try
            ' A lookup that throws, or a table with no rows (Rows(0) then throws), lands in the
            ' Catch and gives CallCenter = 0.
            Dim dt = PointOfSales.SelectPoints_InformationsInformations_ByID(strPointID, CompID, LocalBranchNo)
            ' A DBNull column also maps to 0, so CallCenter ends as 0 whenever no stored value
            ' exists.
            If IsDBNull(dt.Rows(0)("CallCenter")) Then
                CallCenter = 0
            Else
                CallCenter = dt.Rows(0)("CallCenter")
            End If

        Catch ex As Exception
            CallCenter = 0
        End Try


    End Sub
    ''' <summary>
    ''' Order matters: combos are filled before anything selects by index, and GetPointInfo runs
    ''' before CallCenter is shown.
    ''' </summary>
    Private Sub frmProgramSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        FillComboSettings()
        PictureBox2.Image = Nothing
        ChangeLanguage(Me)
        FillAllImage()
        cmbBalanceCom.Visible = True
        Dim dt As DataTable
        Try
            ' Only the first currency row's code is shown. Any error is ignored and the label
            ' keeps whatever text it had.
            dt = Currency.GetAll_CurrencyInformation()
            If dt.Rows.Count > 0 Then
                lblCarancyCode.Text = dt.Rows(0)("Cur_Code").ToString
            End If

        Catch ex As Exception

        End Try
        Dim ds As DataSet
        ' This call is outside the Try, so a failure here ends the Load handler.
        ds = CurrencySetting.GetCurrencyInformation()
        cboCurrency.DataSource = ds.Tables(0)
        If InterfaceLanguage = InterfaceArabic Then
            cboCurrency.DisplayMember = "Arabic1CurrencyName"
        Else
            cboCurrency.DisplayMember = "EnglishCurrencyName"
        End If
        cboCurrency.ValueMember = "CurrencyID"
        ' arrSetting is the settings array that index 194 is read from next. Val gives 0 for text
        ' that is not a number.
        arrSetting = POSBuissnes.programsettings.GetAllSettings(1, CompID, LocalBranchNo)
        ' DataSource and ValueMember are set first so this stored currency id can be matched
        ' against CurrencyID, as a number: Mono's SelectedValue finds only an equal value, where .NET
        ' converts the text.
        cboCurrency.SelectedValue = CInt(Val(arrSetting(194)))

        ' DataSource is set before ValueMember and DisplayMember, so the point list is bound
        ' before its columns are named.
        cmdPoints.DataSource = POSBuissnes.SalesReportMaker.dtAllPointInformation
        cmdPoints.ValueMember = "Point_ID"

        If InterfaceLanguage = InterfaceArabic Then
            cmdPoints.DisplayMember = "Point_AName"
        Else
            cmdPoints.DisplayMember = "Point_EName"
        End If

        FillTaxValueCombos(cmbDelvTaxPer)
        FillTaxValueCombos(cmbFlavoreTaxPer)
        FillTaxValueCombos(cmbDelvCostTaxPer)
        FillAllImage()

        ' Valid only because FillComboSettings already gave these combos their two items.
        cmdTypeOfPriceRP.SelectedIndex = 0
        cmdTypeOfPriceIP.SelectedIndex = 0

        ''''''''''''''''''''''''''''''''''''''''''
        Dim strPrinter As String
        Dim strTemp As String
        ' Each printer name is split on backslashes and only the last part is kept. A local name
        ' such as "Receipt" gives one part and is added as is. "\\server\Receipt" splits into "",
        ' "", "server", "Receipt", so "Receipt" is added. Every printer combo gets the same names
        ' in the same order.
        For Each strPrinter In Printing.PrinterSettings.InstalledPrinters

            strTemp = strPrinter
            Dim str As Array = Split(strTemp, "\")
            If str.Length - 1 = 0 Then
                cmdPrinterNameRP.Items.Add(strPrinter)
                cmdPrinterNameIP.Items.Add(strPrinter)
                cmdPrinterNameHP.Items.Add(strPrinter)
                cmdPrinterNameKP.Items.Add(strPrinter)
                cmdPrinterNameDP.Items.Add(strPrinter)

                cmdPrinterName.Items.Add(strPrinter)
                cmdTagPrinterName.Items.Add(strPrinter)
                cmdCashPrinterName.Items.Add(strPrinter)
                cmbA4PrinterName.Items.Add(strPrinter)
                Cmb_MLabelPrinter.Items.Add(strPrinter)
                Cmb_MCustPrinter.Items.Add(strPrinter)
                cmbPrinterCheckName.Items.Add(strPrinter)

            Else
                Dim stPrinter As String
                stPrinter = str(str.Length - 1)
                cmdPrinterNameRP.Items.Add(stPrinter)
                cmdPrinterNameIP.Items.Add(stPrinter)
                cmdPrinterNameHP.Items.Add(stPrinter)
                cmdPrinterNameKP.Items.Add(stPrinter)
                cmdPrinterNameDP.Items.Add(stPrinter)

                cmdPrinterName.Items.Add(stPrinter)
                cmdTagPrinterName.Items.Add(stPrinter)
                cmdCashPrinterName.Items.Add(stPrinter)
                cmbA4PrinterName.Items.Add(stPrinter)
                Cmb_MLabelPrinter.Items.Add(stPrinter)
                Cmb_MCustPrinter.Items.Add(stPrinter)
                cmbPrinterCheckName.Items.Add(stPrinter)
            End If
        Next strPrinter
        '''''''''''''''''''''''''''''''''''''''''
        If cmdPrinterNameRP.Items.Count > 0 Then
            ' Only the RP count is checked. All these lists were filled together, so their counts
            ' match. With no printers installed, none of them gets a selection.
            cmdPrinterNameRP.SelectedIndex = 0
            cmdPrinterNameIP.SelectedIndex = 0
            cmdPrinterNameHP.SelectedIndex = 0
            cmdPrinterNameKP.SelectedIndex = 0
            cmdPrinterNameDP.SelectedIndex = 0

            cmdPrinterName.SelectedIndex = 0
            cmdTagPrinterName.SelectedIndex = 0
            cmdCashPrinterName.SelectedIndex = 0
            cmbA4PrinterName.SelectedIndex = 0
            Cmb_MLabelPrinter.SelectedIndex = 0
            Cmb_MCustPrinter.SelectedIndex = 0
        End If

        cb_Customized.Checked = False
        hideGroups()
        fillDataSettings()
        GetAllIntegrationsInfo()
        FillAccountIntegration()
        ' Centers the form in the working area of its screen. For example, a 1040-high area with a
        ' 600-high form gives Top = 0 + CInt(520 - 300) = 220. The location set near the end of
        ' Load replaces this.
        Dim area As Rectangle = Screen.FromControl(Me).WorkingArea
        Me.Top = area.Top + CInt((area.Height / 2) - (Me.Height / 2))
        Me.Left = area.Left + CInt((area.Width / 2) - (Me.Width / 2))
        ' The first line of Tos.txt picks the point-type radio button. A value other than "cash",
        ' "server" or "tablet", or an empty file, leaves the radios unchanged.
        Dim ReadPointID As New StreamReader(Directory.GetCurrentDirectory & "\Tos.txt")
        Dim strPointType = ReadPointID.ReadLine
        ReadPointID.Close()
        ' Only the exact text "1" checks both water boxes. Anything else, including an empty file,
        ' clears them.
        Dim ReadWater As New StreamReader(Directory.GetCurrentDirectory & "\water.txt")
        Dim strWater = ReadWater.ReadLine
        ReadWater.Close()
        ' Must run before the test below, because it is what sets CallCenter.
        GetPointInfo()
        If CallCenter = 1 Then
            CB_CallCenter.Checked = True
        Else
            CB_CallCenter.Checked = False
        End If
        If strWater = "1" Then
            CB_Watter2.Checked = True
            lbl_Watter.Checked = True

        Else
            CB_Watter2.Checked = False
            lbl_Watter.Checked = False

        End If

        If strPointType = "cash" Then
            RB_CashPoint.Checked = True
        End If
        If strPointType = "server" Then
            RB_ServePoint.Checked = True
        End If
        If strPointType = "tablet" Then
            RB_TabletPoint.Checked = True
        End If

        If InterfaceLanguage = InterfaceArabic Then
            ' The auto-repair selector and its label are shown only with the Arabic interface.
            cmbSysIsAutoRepair.Visible = True
            lbl_System.Visible = True


        Else
            cmbSysIsAutoRepair.Visible = False
            lbl_System.Visible = False

        End If

        If bSysIsAutoRepair Then
            ' StartPosition is made Manual so a set Location is used. The Y of 0 set here is still
            ' replaced by the final Location assignment below.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        FillBankCombo(cmbBank)
        FillCardSetting()
        ' X is width / width, so 1 on any screen. Y is screen height / 450; for a 1080-high screen
        ' that is 2.4, which becomes 2 when converted for the Point.
        Me.Location = New Drawing.Point((Screen.PrimaryScreen.Bounds.Width / Screen.PrimaryScreen.Bounds.Width), Screen.PrimaryScreen.Bounds.Height / 450)
        ' Settings 231 and 232 are fetched one at a time by id, separately from arrSetting.
        txtSalePercent.Text = POSBuissnes.programsettings.GetSettingById("231")
        txtTipPercent.Text = POSBuissnes.programsettings.GetSettingById("232")
        ShowHideImgSize(False)
        ' Copies the company and branch numbers into User so later User calls use the same scope
        ' as this form.
        POSBuissnes.User._CompID = CompID
        POSBuissnes.User._BranchID = LocalBranchNo

    End Sub

    ''' <summary>
    ''' Reads water.txt again on every Get, so a change to the file shows on the next access. A
    ''' first line of "1" returns water2. Any other line, including an empty file, returns water1.
    ''' </summary>
    Public ReadOnly Property water As String
        Get
            Dim ReadWater As New StreamReader(Directory.GetCurrentDirectory & "\water.txt")
            Dim strWater = ReadWater.ReadLine
            ReadWater.Close()
            If strWater = "1" Then
                Return water2
            Else
                Return water1
            End If
        End Get
    End Property

End Class
