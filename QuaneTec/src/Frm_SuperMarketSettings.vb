''' <summary>
''' Edits the settings of one sales point during a setup sequence. It loads the stored settings
''' array for the point chosen in cmdPoints and shows it in combo boxes, check boxes and numeric
''' fields. On Next it writes each value back through SaveSetting and then opens the company-info
''' step. Load fixes the company and branch, binds the point list and calls FillDataSettings;
''' choosing another point reruns it, and choosing another price type reloads only the
''' kitchen-printer fields. The kitchen activity, language and printer have two stored groups, and
''' cmdTypeOfPriceIP selects the group both when reading and when saving.
''' </summary>
Public Class Frm_SuperMarketSettings
    ''' <summary>
    ''' Kitchen activity and language for the first price type, set from the combos in btn_Next just
    ''' before they are saved under identifiers 13 and 15.
    ''' </summary>
    Dim LanguageForKitchen, ActivityForKitchen As Integer
    Dim printerNameForKitchen As String

    ''' <summary>
    ''' Kitchen activity and language for the second price type (saved as 22 and 23), plus the
    ''' last-print invoice type saved as 46.
    ''' </summary>
    Dim LanguageForKitchen1, ActivityForKitchen1, TypeOfInvoiceLastPrint As Integer
    ''' <summary>
    ''' Keys typed while the Back button has focus, accumulated by btn_Back_KeyDown and compared
    ''' with a fixed code.
    ''' </summary>
    Dim keyDownStrting As String
    Dim printerNameForKitchen1 As String
    Dim LanguageOfInvoiceLastPrint As Integer
    ''' <summary>
    ''' Raw settings for the selected point, replaced on every reload. A value read from
    ''' arrSetting(n) is written back under identifier n+1, for example arrSetting(12) is saved as
    ''' "13" and arrSetting(234) as "235".
    ''' </summary>
    Dim arrSetting() As String
    Dim obj_frm_CompanyInfoSetting As frm_CompanyInfoSetting
    ''' <summary>
    ''' Form shown again by the Back button; it is the form passed to the constructor.
    ''' </summary>
    Private _BackForm As Form
    Public Sub New(ByVal BackForm As Form)
        InitializeComponent()
        _BackForm = BackForm
    End Sub
    ''' <summary>
    ''' Company and branch are set to 1 before the point list is bound, so every later
    ''' GetAllSettings and SaveSetting call on this form uses company 1, branch 1. FillDataSettings
    ''' needs the bound list because it reads cmdPoints.SelectedValue.
    ''' </summary>
    Private Sub Frm_SuperMarketSettings2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        variables.CompID = 1
        variables.LocalBranchNo = 1
        ' Point_ID is the key passed to every settings read and write; the displayed column
        ' follows the interface language.
        cmdPoints.DataSource = POSBuissnes.SalesReportMaker.dtAllPointInformation()
        cmdPoints.ValueMember = "Point_ID"
        If InterfaceLanguage = InterfaceArabic Then
            cmdPoints.DisplayMember = "Point_AName"
        Else
            cmdPoints.DisplayMember = "Point_EName"
        End If
        FillDataSettings()
        ' The Back button starts disabled, so on load this step can only be left through Next.
        btn_Back7.Enabled = False
        Me.Text = SharedFunction.ChangeMessages("SettingCaption")
    End Sub


    ''' <summary>
    ''' Reloads arrSetting for the selected point and rebuilds every list and value on the form from
    ''' it; each list is cleared before it is filled, so repeated calls, such as one per point
    ''' change, add no duplicate entries.
    ''' </summary>
    Private Sub FillDataSettings()
        ' Settings are read for the point selected in cmdPoints.
        arrSetting = POSBuissnes.programsettings.GetAllSettings(cmdPoints.SelectedValue.ToString, variables.CompID, variables.LocalBranchNo)
        ' Active is the first entry, so a stored 1 shows index 0 and a stored 0 shows index 1;
        ' btn_Next inverts it back the same way.
        cmdActivityKP.Items.Clear()
        cmdActivityKP.Items.Add(SharedFunction.ChangeMessages("ddlActive"))
        cmdActivityKP.Items.Add(SharedFunction.ChangeMessages("ddlNonActive"))

        cmdReportLanguageKP.Items.Clear()
        cmdReportLanguageKP.Items.Add("العربية")
        cmdReportLanguageKP.Items.Add("Left to Right")
        cmbLanguafeOfInvoiceLastPrint.Items.Clear()
        cmbLanguafeOfInvoiceLastPrint.Items.Add("العربية")
        cmbLanguafeOfInvoiceLastPrint.Items.Add("Left to Right")

        If cmdPoints.SelectedIndex = -1 Then cmdPoints.SelectedIndex = 0
        cmdTypeOfPriceIP.Items.Clear()

        cmdTypeOfPriceIP.Items.Add(SharedFunction.ChangeMessages("ddlPriceWithTaxInvoice"))
        cmdTypeOfPriceIP.Items.Add(SharedFunction.ChangeMessages("ddlPriceWithoutTaxInvoice"))
        ' The price type is reset to its first entry on every fill, so the kitchen fields shown
        ' come from the first group, settings 12 to 14.
        cmdTypeOfPriceIP.SelectedIndex = 0
        If cmdTypeOfPriceIP.SelectedIndex = 0 Then
            If arrSetting(12) = 0 Then
                cmdActivityKP.SelectedIndex = 1
            ElseIf arrSetting(12) = 1 Then
                cmdActivityKP.SelectedIndex = 0
            End If
            If arrSetting(14) = 0 Then
                cmdReportLanguageKP.SelectedIndex = 0
            ElseIf arrSetting(14) = 1 Then
                cmdReportLanguageKP.SelectedIndex = 1
            End If
            cmdPrinterNameKP.SelectedItem = arrSetting(13).ToString
        ElseIf cmdTypeOfPriceIP.SelectedIndex = 1 Then
            If arrSetting(21) = 0 Then
                cmdActivityKP.SelectedIndex = 1
            ElseIf arrSetting(21) = 1 Then
                cmdActivityKP.SelectedIndex = 0
            End If
            If arrSetting(22) = 0 Then
                cmdReportLanguageKP.SelectedIndex = 0
            ElseIf arrSetting(22) = 1 Then
                cmdReportLanguageKP.SelectedIndex = 1
            End If
            cmdPrinterNameKP.SelectedItem = arrSetting(23).ToString
        End If

        ' Every installed printer name is added whole to all four lists, so they hold the same
        ' names in the same order.
        Dim iteString As String
        Dim namesplitor As Array
        Dim printerIndex As Integer = -1
        cmdPrinterNameKP.Items.Clear()
        cmdPrinterName.Items.Clear()
        cmbA4PrinterName.Items.Clear()
        cmdTagPrinterName.Items.Clear()
        cmbA4PrinterName.SelectedIndex = -1
        cmdPrinterNameKP.SelectedIndex = -1

        For Each iteString In Drawing.Printing.PrinterSettings.InstalledPrinters
            namesplitor = Split(iteString, "\")
            ' lastPartIndex is 0 only for a name without a backslash; both branches add the full,
            ' unsplit name.
            Dim lastPartIndex = namesplitor.Length - 1
            Dim newprintername As String = iteString


            printerIndex = printerIndex + 1
            If lastPartIndex = 0 Then

                cmdPrinterNameKP.Items.Add(iteString)
                cmdPrinterName.Items.Add(iteString)
                cmbA4PrinterName.Items.Add(iteString)
                cmdTagPrinterName.Items.Add(iteString)

            Else
                cmdPrinterNameKP.Items.Add(newprintername)
                cmbA4PrinterName.Items.Add(newprintername)
                cmdPrinterName.Items.Add(newprintername)
                cmdTagPrinterName.Items.Add(newprintername)

            End If
        Next
        ' With no printers installed the four lists stay empty and nothing is selected.
        ' A stored printer that is no longer installed leaves the first printer selected.
        If cmdPrinterName.Items.Count > 0 Then
            cmbA4PrinterName.SelectedIndex = Math.Max(0, cmbA4PrinterName.Items.IndexOf(arrSetting(127).ToString))
            cmdPrinterNameKP.SelectedIndex = Math.Max(0, cmdPrinterNameKP.Items.IndexOf(arrSetting(13).ToString))
            cmdPrinterName.SelectedIndex = Math.Max(0, cmdPrinterName.Items.IndexOf(arrSetting(52).ToString))
            cmdTagPrinterName.SelectedIndex = 0
        End If

        ' Assigning a number outside the control's Minimum to Maximum range throws
        ' ArgumentOutOfRangeException; the numeric fields below depend on the same range rule.
        nudValidDate.Value = CInt(arrSetting(113))
        cmbA4Print.Items.Clear()
        cmbA4Print.Items.Add(SharedFunction.ChangeMessages("ddlNonActive"))
        cmbA4Print.Items.Add(SharedFunction.ChangeMessages("ddlActive"))
        ' Non-active is the first entry here, so the stored 0 or 1 is used as the index directly
        ' and saved back unchanged as "127".
        cmbA4Print.SelectedIndex = arrSetting(126)

        CmbVideoInvoice.Items.Clear()
        CmbVideoInvoice.Items.Add(SharedFunction.ChangeMessages("ddlNonActive"))
        CmbVideoInvoice.Items.Add(SharedFunction.ChangeMessages("ddlActive"))

        ' A stored value other than 0 or 1 leaves this freshly cleared list with nothing selected;
        ' the other If/ElseIf mappings in this method behave the same.
        If arrSetting(234) = 0 Then
            CmbVideoInvoice.SelectedIndex = 0
        ElseIf arrSetting(234) = 1 Then
            CmbVideoInvoice.SelectedIndex = 1
        End If


        nudReturnPairod.Value = CInt(arrSetting(129))
        nudNoOfCopy.Value = CInt(arrSetting(131))
        nudNoOfCopy2.Value = CInt(arrSetting(167))
        ' CBool accepts stored text such as "True" or "False" or a number, where any nonzero
        ' number gives True.
        cb_ReturnInvoiceByCasheir.Checked = CBool(arrSetting(169))
        cb_ReturnFromInvoice.Checked = CBool(arrSetting(130))
        cb_PrintReturn.Checked = CBool(arrSetting(202))
        txt_Delivery.Text = arrSetting(165)
        txt_Delivery2.Text = arrSetting(166)
        txtPrintInvoiceValue.Text = arrSetting(192)
        nudCountDaysPrint.Value = CInt(arrSetting(201))

        cmbTypeOfInvoiceLastPrint.Items.Clear()
        cmbTypeOfInvoiceLastPrint.Items.Add(SharedFunction.ChangeMessages("ddlPriceWithoutTaxInvoice"))
        cmbTypeOfInvoiceLastPrint.Items.Add(SharedFunction.ChangeMessages("ddlPriceWithTaxInvoice"))
        ' Index 0 holds the without-tax text and matches a stored 1; any other stored value shows
        ' index 1, which btn_Next saves back as 0. Example: arrSetting(45) = "1" selects index 0
        ' and is saved again as "46" = 1.
        cmbTypeOfInvoiceLastPrint.SelectedIndex = 1
        If arrSetting(45) = 1 Then cmbTypeOfInvoiceLastPrint.SelectedIndex = 0
        CB_ViewSaleForAllPoints.Checked = arrSetting(198)

        cmbPerformaInvoiceType.Items.Clear()
        cmbPerformaInvoiceType.Items.Add(SharedFunction.ChangeMessages("ddlWithoutTax"))
        cmbPerformaInvoiceType.Items.Add(SharedFunction.ChangeMessages("ddlWithTax"))
        cmbPerformaInvoiceType.SelectedIndex = arrSetting(156)

        cmdShoTaxButton.Items.Clear()
        cmdShoTaxButton.Items.Add(SharedFunction.ChangeMessages("ddlActive"))
        cmdShoTaxButton.Items.Add(SharedFunction.ChangeMessages("ddlNonActive"))
        ' Active comes first and the index itself is stored, so a stored 0 means Active here,
        ' unlike the kitchen activity list; Val turns empty or non-numeric text into 0.
        cmdShoTaxButton.SelectedIndex = Val(arrSetting(97))

        FillTaxValueCombos(cmbFlavoreTaxPer)

        If arrSetting(46) = 0 Then
            cmbLanguafeOfInvoiceLastPrint.SelectedIndex = 0
        ElseIf arrSetting(46) = 1 Then
            cmbLanguafeOfInvoiceLastPrint.SelectedIndex = 1
        End If
        Me.Text = SharedFunction.ChangeMessages("SettingCaption")
    End Sub
    ''' <summary>
    ''' Rereads arrSetting and reloads only the kitchen activity, language and printer for the
    ''' chosen price type: index 0 uses settings 12 to 14 and index 1 uses 21 to 23. All other
    ''' fields keep what is on screen, so unsaved edits to them survive the switch.
    ''' </summary>
    Private Sub cmdTypeOfPriceIP_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdTypeOfPriceIP.SelectionChangeCommitted
        arrSetting = POSBuissnes.programsettings.GetAllSettings(cmdPoints.SelectedValue.ToString, variables.CompID, variables.LocalBranchNo)
        If cmdTypeOfPriceIP.SelectedIndex = 0 Then
            If arrSetting(12) = 0 Then
                cmdActivityKP.SelectedIndex = 1
            ElseIf arrSetting(12) = 1 Then
                cmdActivityKP.SelectedIndex = 0
            End If
            If arrSetting(14) = 0 Then
                cmdReportLanguageKP.SelectedIndex = 0
            ElseIf arrSetting(14) = 1 Then
                cmdReportLanguageKP.SelectedIndex = 1
            End If
            cmdPrinterNameKP.SelectedItem = arrSetting(13).ToString

        ElseIf cmdTypeOfPriceIP.SelectedIndex = 1 Then

            If arrSetting(21) = 0 Then
                cmdActivityKP.SelectedIndex = 1
            ElseIf arrSetting(21) = 1 Then
                cmdActivityKP.SelectedIndex = 0
            End If
            If arrSetting(22) = 0 Then
                cmdReportLanguageKP.SelectedIndex = 0
            ElseIf arrSetting(22) = 1 Then
                cmdReportLanguageKP.SelectedIndex = 1
            End If
            cmdPrinterNameKP.SelectedItem = arrSetting(23).ToString

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the whole form from the newly chosen point's settings, which drops any unsaved
    ''' edits.
    ''' </summary>
    Private Sub cmdPoints_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdPoints.SelectionChangeCommitted
        FillDataSettings()
    End Sub

    ''' <summary>
    ''' Saves the form to the selected point and opens the company-info step. The kitchen values go
    ''' only to the group chosen by cmdTypeOfPriceIP; the other group keeps its stored values.
    ''' </summary>
    Private Sub btn_Next_Click(sender As Object, e As EventArgs) Handles btn_Next.Click
        ' Any exception ends the save and shows its message. Settings already written by earlier
        ' SaveSetting calls stay saved, and the next step is not opened.
        Try

            If cmdPoints.SelectedIndex = -1 Then
                Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("Pleasechoosethepointnumber"), False, 0)
                frmMsg.ShowDialog()
                Exit Sub
            End If

            ' Example: with price type 0, Active (index 0) and the second language (index 1) store
            ' ActivityForKitchen = 1 under "13" and LanguageForKitchen = 1 under "15".
            If cmdTypeOfPriceIP.SelectedIndex = 0 Then
                If cmdReportLanguageKP.SelectedIndex = 0 Then
                    LanguageForKitchen = 0
                ElseIf cmdReportLanguageKP.SelectedIndex = 1 Then
                    LanguageForKitchen = 1
                End If
                If cmdActivityKP.SelectedIndex = 1 Then
                    ActivityForKitchen = 0
                ElseIf cmdActivityKP.SelectedIndex = 0 Then
                    ActivityForKitchen = 1
                End If
                ' With no printer chosen an empty name is saved.
                printerNameForKitchen = Convert.ToString(cmdPrinterNameKP.SelectedItem)


                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, ActivityForKitchen, "13", DBNull.Value, variables.CompID, variables.LocalBranchNo)
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, printerNameForKitchen, "14", DBNull.Value, variables.CompID, variables.LocalBranchNo)
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, LanguageForKitchen, "15", DBNull.Value, variables.CompID, variables.LocalBranchNo)
                ' The tax-button index is saved only when the first price type is selected.
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmdShoTaxButton.SelectedIndex, "98", DBNull.Value, variables.CompID, variables.LocalBranchNo)

            ElseIf cmdTypeOfPriceIP.SelectedIndex = 1 Then
                If cmdReportLanguageKP.SelectedIndex = 0 Then
                    LanguageForKitchen1 = 0
                ElseIf cmdReportLanguageKP.SelectedIndex = 1 Then
                    LanguageForKitchen1 = 1
                End If
                If cmdActivityKP.SelectedIndex = 1 Then
                    ActivityForKitchen1 = 0
                ElseIf cmdActivityKP.SelectedIndex = 0 Then
                    ActivityForKitchen1 = 1
                End If
                printerNameForKitchen1 = Convert.ToString(cmdPrinterNameKP.SelectedItem)

                ' The second group saves the language under "23" and the printer under "24",
                ' matching the read indexes 22 and 23.
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, ActivityForKitchen1, "22", DBNull.Value, variables.CompID, variables.LocalBranchNo)
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, printerNameForKitchen1, "24", DBNull.Value, variables.CompID, variables.LocalBranchNo)
                POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, LanguageForKitchen1, "23", DBNull.Value, variables.CompID, variables.LocalBranchNo)

            End If
            ' Inverse of the mapping in FillDataSettings: index 0 is stored as 1 and index 1 as 0.
            If cmbTypeOfInvoiceLastPrint.SelectedIndex = 0 Then
                TypeOfInvoiceLastPrint = 1
            ElseIf cmbTypeOfInvoiceLastPrint.SelectedIndex = 1 Then
                TypeOfInvoiceLastPrint = 0
            End If
            If cmbLanguafeOfInvoiceLastPrint.SelectedIndex = 0 Then
                LanguageOfInvoiceLastPrint = 0
            ElseIf cmbLanguafeOfInvoiceLastPrint.SelectedIndex = 1 Then
                LanguageOfInvoiceLastPrint = 1
            End If
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, TypeOfInvoiceLastPrint, "46", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, LanguageOfInvoiceLastPrint, "47", DBNull.Value, variables.CompID, variables.LocalBranchNo)

            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, nudValidDate.Value, "114", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            ' Text is saved as typed or chosen, so a tax value or A4 printer name that is not in
            ' its list is still stored.
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmbFlavoreTaxPer.Text, "122", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmbA4Print.SelectedIndex, "127", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmbA4PrinterName.Text, "128", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, nudReturnPairod.Value, "130", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ReturnFromInvoice.Checked, "131", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, nudNoOfCopy.Value, "132", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cmbPerformaInvoiceType.SelectedIndex, "157", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, txt_Delivery.Text, "166", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, txt_Delivery2.Text, "167", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, nudNoOfCopy2.Value, "168", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_ReturnInvoiceByCasheir.Checked, "170", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, txtPrintInvoiceValue.Text, "193", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CB_ViewSaleForAllPoints.Checked, "199", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, nudCountDaysPrint.Value, "202", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, cb_PrintReturn.Checked, "203", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, CmbVideoInvoice.SelectedIndex, "235", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            ' Identifiers 50 and 51 are set to "T" and "F" on every save, whatever the form shows.
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, "T", "50", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, Convert.ToString(cmdPrinterName.SelectedItem), "53", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, "F", "51", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            Debug.Print("In super Market " & My.Settings.dbName)
            ' The form hides rather than closes, and ShowDialog blocks here until the company-info
            ' step closes; that step receives this form as its back form.
            Me.Hide()
            obj_frm_CompanyInfoSetting = New frm_CompanyInfoSetting(Me)
            obj_frm_CompanyInfoSetting.ShowDialog()
        Catch ex As Exception
            Dim frmErrMsg As New frm_Msg(ex.Message, False, 0)
            frmErrMsg.ShowDialog()
        End Try


    End Sub

    ''' <summary>
    ''' Appends the character of each key code pressed and clears the text on Backspace. Earlier
    ''' characters stay at the front, so only a run such as Backspace, M, A, S, T, E, R gives
    ''' exactly "MASTER" and reveals the tax-button label and list.
    ''' </summary>
    Private Sub btn_Back_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn_Back7.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            keyDownStrting += Convert.ToChar(e.KeyCode)
        End If
        If keyDownStrting.Trim = "MASTER" Then
            lbl_ShowTaxButton.Visible = True
            cmdShoTaxButton.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Hides this form and shows the one given to the constructor; nothing is saved.
    ''' </summary>
    Private Sub btn_Back7_Click(sender As Object, e As EventArgs) Handles btn_Back7.Click
        Me.Hide()
        _BackForm.Show()

    End Sub

    ''' <summary>
    ''' Loads default settings from a CSV file in the parent of the current directory, with the file
    ''' chosen by business type, and writes each row through SaveSetting.
    ''' </summary>
    Private Sub ReadCSVfile()

        Dim settingId As Integer
        Dim settingIdentifier As String
        Dim settingDescription As String
        Dim settingValue As String
        Dim BaseDirectory As String = IO.Directory.GetCurrentDirectory()
        ' Cuts the path at its last backslash, so "X\Y\bin" becomes "X\Y".
        BaseDirectory = Mid(BaseDirectory, 1, BaseDirectory.LastIndexOf("\"))
        ' For any other business type no file name is appended, and the parser is given the
        ' directory path itself.
        If SetUpVariable.V_TypeBusns = BussType.SuperMarket Then
            BaseDirectory += "\super setting.csv"
        ElseIf SetUpVariable.V_TypeBusns = BussType.Resturant Then
            BaseDirectory += "\rest setting.csv"
        End If
        Dim MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(BaseDirectory)
        MyReader.Delimiters = New String() {","}
        MyReader.TextFieldType = FileIO.FieldType.Delimited
        ' Skips the header line.
        MyReader.ReadLine()
        While Not MyReader.EndOfData
            Dim TheCurrentRow As String() = MyReader.ReadFields()

            ' A row is saved only while more data follows it, so the last row of the file is read
            ' but not saved.
            If Not MyReader.EndOfData Then
                ' Columns are id, identifier, description and value; the id in column 0 is passed
                ' as the first argument of SaveSetting, where the other calls on this form pass
                ' the point id.
                settingId = TheCurrentRow(0)
                settingIdentifier = TheCurrentRow(1)
                settingDescription = TheCurrentRow(2)
                ' Identifiers 147 and 148 always get "03:00" and 229 gets "0.00", whatever the
                ' file holds.
                If settingIdentifier = 147 Or settingIdentifier = 148 Then
                    settingValue = "03:00"
                ElseIf settingIdentifier = 229 Then
                    settingValue = "0.00"
                Else
                    settingValue = TheCurrentRow(3)
                End If
                POSBuissnes.programsettings.SaveSetting(settingId.ToString, settingValue, settingIdentifier, DBNull.Value, variables.CompID, variables.LocalBranchNo)
            End If
        End While
    End Sub
    ''' <summary>
    ''' If "Setup mass.txt" exists in the current directory, it is deleted, recreated empty and
    ''' given the text "0", so after closing its whole content is "0". If the file is absent,
    ''' nothing is created.
    ''' </summary>
    Private Sub Frm_SuperMarketSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim BaseDirectory As String = IO.Directory.GetCurrentDirectory + "\Setup mass.txt"
        If IO.File.Exists(BaseDirectory) Then
            IO.File.Delete(BaseDirectory)
            Dim myFile As System.IO.FileStream
            myFile = System.IO.File.Create(BaseDirectory)
            myFile.Dispose()
            My.Computer.FileSystem.WriteAllText(IO.Directory.GetCurrentDirectory + "\Setup mass.txt", "0", True)
        End If


    End Sub
End Class
