' Runs the main window's startup and opens its child forms from the menu. Startup applies the
' interface language, sets which menus and buttons show from contract, per-user permission and
' program settings, can block use after a drive-serial check, shows pending alerts and loads
' button images from disk. Settings are fetched into arrSetting before the accounting and backup
' items read them, and fetched again after the optional front-office dialog so the rental check
' sees values as they are once that dialog closes. Menu handlers open forms either modally and
' dispose them on close, or as MDI children of this form behind an IsLoaded guard.
Imports System.Data.SqlClient
Imports System.IO
Imports POSDataAccess
Imports System.Net.NetworkInformation
Imports System.Management
Imports POSBuissnes
Imports System.Net.Mail
Imports ValroNex
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in order on one thread. Modal dialogs opened here, the front office and the
    ''' drive-check message, pause the rest of startup until they close.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        TimerScreen1.Start()
        GetPointInfo()
        SetTitleForm()
        ' Only the value 1 shows the contracts menu; any other value hides it.
        If Contract = 1 Then
            العقودToolStripMenuItem.Visible = True
        Else
            العقودToolStripMenuItem.Visible = False
        End If
        ' The column is read as text and converted implicitly to Boolean, so row 0 must exist and
        ' hold text VB can convert, such as True or False, or this line throws.
        btn_SalesReport.Enabled = dtAdministratorInformation.Rows(0)("OperSalesReport").ToString
        ' An empty value, as a NULL column gives through ToString, enables the products button by
        ' default; otherwise the stored value decides.
        If Len(dtAdministratorInformation.Rows(0)("ShowProducts").ToString) = 0 Then
            btn_Products.Enabled = True
        Else
            btn_Products.Enabled = dtAdministratorInformation.Rows(0)("ShowProducts")
        End If

        ' The drive check runs only when EffectivenessCheckVersion is 0.
        If EffectivenessCheckVersion = 0 Then
            Dim sec As New Security
            ' When the serial can't be read, GetDriveSerialNumber returns an empty string and that
            ' is what CheckHDD receives.
            Dim checkFlage As Object = sec.CheckHDD(CStr(GetDriveSerialNumber()))
            ' Only a result of 1 blocks use: the message is shown modally first, then the form is
            ' closed.
            If checkFlage = 1 Then
                Dim f As New frm_Msg(ChangeMessages("Nopermissiontousedthissoftware"), False, 0)        ''لايوجد صلاحية استخدام البرنامج
                f.ShowDialog()
                Me.Close()
            End If
        End If
        ' All five flags start False, so a user with no permission row, a NULL column, or any
        ' exception during the lookup leaves the purchase entries hidden.
        Dim flagSalesAdd As Boolean = False
        Dim flagPurchaseAdd As Boolean = False
        Dim flagReceiptAdd As Boolean = False
        Dim flagIssueReturAdd As Boolean = False
        Dim flagTransferAdd As Boolean = False
        Try
            ' Permissions are looked up by the user id stored in settings, the company and the
            ' local branch; only the first returned row is used.
            Dim DTCheckActivePermissions As DataSet = User.GetUserPermissionInformations_ByID(My.Settings.UserId, CompID, LocalBranchNo)
            If DTCheckActivePermissions.Tables(0).Rows.Count > 0 Then
                ' A DBNull column counts as False; otherwise the stored value is converted to
                ' Boolean on assignment.
                flagSalesAdd = IIf(IsDBNull(DTCheckActivePermissions.Tables(0).Rows(0)("AddIssues")), False, DTCheckActivePermissions.Tables(0).Rows(0)("AddIssues"))
                flagPurchaseAdd = IIf(IsDBNull(DTCheckActivePermissions.Tables(0).Rows(0)("AddPurchases")), False, DTCheckActivePermissions.Tables(0).Rows(0)("AddPurchases"))
                flagReceiptAdd = IIf(IsDBNull(DTCheckActivePermissions.Tables(0).Rows(0)("AddReceipts")), False, DTCheckActivePermissions.Tables(0).Rows(0)("AddReceipts"))
                flagIssueReturAdd = IIf(IsDBNull(DTCheckActivePermissions.Tables(0).Rows(0)("AddReturnPurchases")), False, DTCheckActivePermissions.Tables(0).Rows(0)("AddReturnPurchases"))
                flagTransferAdd = IIf(IsDBNull(DTCheckActivePermissions.Tables(0).Rows(0)("AddTransfer")), False, DTCheckActivePermissions.Tables(0).Rows(0)("AddTransfer"))
            End If
        Catch ex As Exception
        End Try
        ' Settings come back as an array indexed by setting number, for the given company and
        ' branch; the indexes read below must exist in it.
        arrSetting = programsettings.GetAllSettings(1, CompID, LocalBranchNo)
        ' Each purchase entry needs GSShowPurch and at least one add permission. For example
        ' GSShowPurch True with only AddTransfer True shows it; GSShowPurch False hides it
        ' whatever the flags say.
        PurchMenuItem.Visible = GSShowPurch And (flagSalesAdd Or flagPurchaseAdd Or flagReceiptAdd Or flagIssueReturAdd Or flagTransferAdd)
        ToolStripMenuItem2.Visible = GSShowPurch And (flagSalesAdd Or flagPurchaseAdd Or flagReceiptAdd Or flagIssueReturAdd Or flagTransferAdd)
        btn_PurchaseReportMaker.Visible = GSShowPurch And (flagSalesAdd Or flagPurchaseAdd Or flagReceiptAdd Or flagIssueReturAdd Or flagTransferAdd)
        btn_Pucchase.Visible = GSShowPurch And (flagSalesAdd Or flagPurchaseAdd Or flagReceiptAdd Or flagIssueReturAdd Or flagTransferAdd)
        ' These buttons are shown for every user; only the enabled state of products and sales
        ' report depends on the administrator row above.
        btn_Products.Visible = True
        btn_SalesReport.Visible = True
        btn_UserInformation.Visible = True
        btn_SettingPrograme.Visible = True
        btn_Tranning.Visible = True
        btnInvoice.Visible = True
        Btn_Accounting.Visible = arrSetting(217)  '' ShowAcc
        ToolStripMenuItem11.Visible = arrSetting(217) ''AccountingMenue
        BackupDataMenuItem.Visible = arrSetting(218) ''Backup Data
        ' The two values are also kept in the shared ShowAcc and ShowBackup fields so other code
        ' can read them without refetching.
        ShowAcc = arrSetting(217)  '' ShowAcc
        ShowBackup = arrSetting(218) '' ShowBackup
        ' When the login form's Tos is "1", the front office opens modally with the cashier row
        ' before the main window finishes loading, and is disposed once closed.
        If frm_Login.Tos = "1" Then
            Dim frm As New frmFrontOffice
            frm.dtCashier = dtAdministratorInformation
            frm.ShowDialog()
            frm.Dispose()
        End If
        ' Fetched again after the front-office dialog, so the rental check uses settings as they
        ' are when that dialog closes.
        arrSetting = programsettings.GetAllSettings(1, CompID, LocalBranchNo)
        ' Only the value 1 turns the rental menu on; any other value hides and disables it.
        If arrSetting(190) = 1 Then ''Enable Rental
            الايجاراتToolStripMenuItem.Enabled = True
            الايجاراتToolStripMenuItem.Visible = True
        Else
            الايجاراتToolStripMenuItem.Enabled = False
            الايجاراتToolStripMenuItem.Visible = False
        End If
        ' Relabels the menus only after visibility is set above.
        ChangeMenueLanguages()
        ' Alerts are fetched in the current interface language.
        DtAlerts = Allert.SelectAllertToMain(InterfaceLanguage)
        If DtAlerts.Rows.Count > 0 Then
            Btn_Alerts.Visible = True
            ' The button shows the number of pending alerts, for example 3 rows gives the text 3.
            Btn_Alerts.Text = DtAlerts.Rows.Count
            gv_data.DataSource = DtAlerts
            PlayAudioMethod("Alert.wav")
        Else
            Btn_Alerts.Visible = False
            Btn_Alerts.Text = ""
            ' The grid is bound to the empty table as well, so no earlier rows stay on screen.
            gv_data.DataSource = DtAlerts
        End If
        btn_Pucchase.Text = ChangeMessages("SubPurchases").ToString
        Try
        Catch ex As Exception
        End Try
        Try
            ' The path is built from the process's current directory, not the executable's folder;
            ' a missing or unreadable file is caught and the button keeps its designer image.
            Dim fsRead As New FileStream(Directory.GetCurrentDirectory() & "\Images\KeyBoard2.png", FileMode.Open, FileAccess.Read)
            btn_KeyBoard.BackgroundImage = Image.FromStream(fsRead)
            btn_KeyBoard.TextAlign = ContentAlignment.BottomCenter
            fsRead.Close()
        Catch ex As Exception

        End Try
        Try
            ' Same pattern as the keyboard image: a failure here leaves the button unchanged and
            ' startup continues.
            Dim fsBtn_SalesReport As New FileStream(Directory.GetCurrentDirectory() & "\Images\report.png", FileMode.Open, FileAccess.Read)
            btn_SalesReport.BackgroundImage = Image.FromStream(fsBtn_SalesReport)
            btn_SalesReport.BackgroundImageLayout = ImageLayout.Zoom
            fsBtn_SalesReport.Close()
        Catch ex As Exception
        End Try
        ' Alignment is set outside the Try so it applies even when the image fails to load.
        btn_SalesReport.TextAlign = ContentAlignment.BottomCenter
        Try
            ' The settings button takes its image from expenses.png; a load failure is swallowed
            ' like the others.
            Dim fsBtn_SettingPrograme As New FileStream(Directory.GetCurrentDirectory() & "\Images\expenses.png", FileMode.Open, FileAccess.Read)
            btn_SettingPrograme.BackgroundImage = Image.FromStream(fsBtn_SettingPrograme)
            btn_SettingPrograme.BackgroundImageLayout = ImageLayout.Zoom
            fsBtn_SettingPrograme.Close()
        Catch ex As Exception

        End Try
        btn_SettingPrograme.TextAlign = ContentAlignment.BottomCenter
        ' The window is set back to normal size before the controls are restacked below.
        WindowState = FormWindowState.Normal
        ' Mono alone: this change restacks the form's child windows in reverse, which lays the MDI area over
        ' the buttons; bringing each to the front from the last keeps the designer's order.
        For i = 1 To Controls.Count : Controls(Controls.Count - 1).BringToFront() : Next
        ' The button panel is laid out with its buttons' visibility as set above, as a child's close
        ' lays it out when it shows the panel again (Mono does not while the window is loading).
        FlowLayoutPanel1.PerformLayout()
        ' Gives the invoice button keyboard focus once the window is ready, so Enter or Space acts
        ' on it first.
        btnInvoice.Focus()
    End Sub
    ''' <summary>
    ''' Plays a file from the Sound folder under mypath only when DisplayMessagesMethod is 1 or 2;
    ''' any other value stays silent.
    ''' </summary>
    Private Sub PlayAudioMethod(ByVal fileName As String)
        If DisplayMessagesMethod = 1 Or DisplayMessagesMethod = 2 Then
            Try
                ' My.Computer.Audio.Play plays in the background by default, so startup is not
                ' held up; a missing or bad file throws and is ignored.
                My.Computer.Audio.Play(mypath.FullName & "\Sound\" & fileName)
            Catch p As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sets each menu caption from ChangeMessages for the current language.
    ''' </summary>
    Sub ChangeMenueLanguages()
        ' Top-level items are found through MenuStrip1.Items by their Name; if an item is renamed
        ' the lookup returns Nothing and the Text assignment throws NullReferenceException.
        MenuStrip1.Items("lbl_GenDefen").Text = ChangeMessages("MGenDefen").ToString
        MenuStrip1.Items("تعريفالأشخاصToolStripMenuItem").Text = ChangeMessages("MUsersDefen").ToString
        MenuStrip1.Items("تعريفالمجموعاتToolStripMenuItem").Text = ChangeMessages("MGroupsDefen").ToString
        MenuStrip1.Items("معلوماتالموادToolStripMenuItem").Text = ChangeMessages("MItems").ToString
        MenuStrip1.Items("BranchsMenuItem").Text = ChangeMessages("MBranches").ToString
        MenuStrip1.Items("ToolStripMenuItem4").Text = ChangeMessages("MSales").ToString
        MenuStrip1.Items("العروضToolStripMenuItem").Text = ChangeMessages("MOffres").ToString
        MenuStrip1.Items("ToolStripMenuItem2").Text = ChangeMessages("MDepit").ToString
        MenuStrip1.Items("PurchMenuItem").Text = ChangeMessages("MPurchase").ToString
        MenuStrip1.Items("ToolStripMenuItem11").Text = ChangeMessages("MAccounting").ToString
        MenuStrip1.Items("ToolStripMenuItem1").Text = ChangeMessages("MPayments").ToString
        MenuStrip1.Items("ToolStripMenuItem7").Text = ChangeMessages("MSetting").ToString
        MenuStrip1.Items("ToolStripMenuItem6").Text = ChangeMessages("MCheques").ToString
        MenuStrip1.Items("ToolStripMenuItem3").Text = ChangeMessages("MReports").ToString
        MenuStrip1.Items("SetupScreenToolStripMenuItem").Text = ChangeMessages("MSetUpScreen").ToString
        ' Sub-items are reached through their form fields instead of by name, so renaming them in
        ' the designer updates these lines.
        lbl_CompanyInfo.Text = ChangeMessages("SubCompany").ToString
        ToolStripMenuItemمعلوماتالفروع.Text = ChangeMessages("SubBranch").ToString
        معلوماتالمستودعToolStripMenuItem.Text = ChangeMessages("SubStore").ToString
        معلوماتالنقاطToolStripMenuItem.Text = ChangeMessages("SubPoints").ToString
        tbUnitsDefinition.Text = ChangeMessages("SubUnits").ToString
        الضرائبToolStripMenuItem.Text = ChangeMessages("SubTax").ToString
        تعريفنسبالربحToolStripMenuItem.Text = ChangeMessages("SubCurrecny").ToString
        إعداداتالخدمةToolStripMenuItem1.Text = ChangeMessages("SubServiceSetting").ToString
        بطاقاتالائتمانToolStripMenuItem.Text = ChangeMessages("SubMasterCard").ToString
        BeginCashToolStripMenuItem.Text = ChangeMessages("SubBeginCash").ToString
        فتحواغلاقنقطةToolStripMenuItem.Text = ChangeMessages("SubOpenAndClosePoint").ToString
        استعلامالنقدToolStripMenuItem.Text = ChangeMessages("SubQuestionCash").ToString
        ترحيلToolStripMenuItem.Text = ChangeMessages("SubTrans").ToString
        استيرادمناكسلToolStripMenuItem.Text = ChangeMessages("SubImportExcel").ToString
        العقودToolStripMenuItem.Text = ChangeMessages("SubContracts").ToString
        التذكيراتToolStripMenuItem.Text = ChangeMessages("SubAllert").ToString
        مجموعةالعميلToolStripMenuItem.Text = ChangeMessages("SubCustGroup").ToString
        العميلToolStripMenuItem.Text = ChangeMessages("SubCust").ToString
        تعريفالموظفينToolStripMenuItem.Text = ChangeMessages("SubUsers").ToString
        تعريفالموردينToolStripMenuItem.Text = ChangeMessages("SubSuppliers").ToString
        تعريفالعملاءToolStripMenuItem.Text = ChangeMessages("SubCustomers").ToString
        صورالاعفاءالضريبيToolStripMenuItem.Text = ChangeMessages("SubFreeTaxImage").ToString
        مندوبينالمبيعاتToolStripMenuItem.Text = ChangeMessages("Subdelegate").ToString
        تعريففئاتالموظفينToolStripMenuItem.Text = ChangeMessages("SubGroupUserDef").ToString
        تعريفالموظفينToolStripMenuItem1.Text = ChangeMessages("SubUserDef").ToString
        دوامالموظفينToolStripMenuItem.Text = ChangeMessages("SubUserTime").ToString
        ' ChangeMessages returns an object; ToString turns it into the caption, so a key missing
        ' from the message table fails here, not later.
        CashDrawar.Text = ChangeMessages("SubCashDrawarTrans").ToString
        فئاتالعملاءToolStripMenuItem.Text = ChangeMessages("SubCustomersGroups").ToString
        تعريفالعملاءToolStripMenuItem1.Text = ChangeMessages("SubCustomersDefen").ToString
        تعريفالشركاتToolStripMenuItem.Text = ChangeMessages("SubCompaniesDef").ToString
        مراسلةالعملاءToolStripMenuItem.Text = ChangeMessages("SubCustSMS").ToString
        المجموعاتالرئيسيةللموادToolStripMenuItem.Text = ChangeMessages("SubMainGroups").ToString
        المجموعاتالفرعيةللموادToolStripMenuItem.Text = ChangeMessages("SubSubGroups").ToString
        مجموعاتتعملباللمسToolStripMenuItem.Text = ChangeMessages("SubShortsGroups").ToString
        إضافةموادلمجموعاتاللمسToolStripMenuItem.Text = ChangeMessages("SubAddItemsShortGroup").ToString
        تعريفالموادToolStripMenuItem.Text = ChangeMessages("SubItemsDef").ToString
        طباعةباركودالموادToolStripMenuItem.Text = ChangeMessages("SubPrintBarcodeItems").ToString
        معاملتحويلالموادToolStripMenuItem.Text = ChangeMessages("SubChangeRateItem").ToString
        التقاريرToolStripMenuItem3.Text = ChangeMessages("SubItemRep").ToString
        الموادالملحقةToolStripMenuItem.Text = ChangeMessages("SubItemRelated").ToString
        MovingQtyMenuItem.Text = ChangeMessages("SubMovingQtyBarc").ToString
        PrintBarcodeToolStripMenuItem.Text = ChangeMessages("SubPrintBarcode").ToString
        الموادالبديلةToolStripMenuItem.Text = ChangeMessages("SubAlternativeItems").ToString
        ملاحظاتالموادToolStripMenuItem.Text = ChangeMessages("SubItemsNotes").ToString
        ' The two branch-transfer entries get separate keys, one for moving to a branch and one
        ' for moving from it.
        UpdateBranchsMenuItem.Text = ChangeMessages("SubMoveingToBranch").ToString
        TransferBranchsMenuItem.Text = ChangeMessages("SubMoveingFromBranch").ToString
        مبيعاتالفروعToolStripMenuItem1.Text = ChangeMessages("SubCashInBranch").ToString
        مردودمبيعاتToolStripMenuItem.Text = ChangeMessages("SubReturnSale").ToString
        عرضسعرToolStripMenuItem.Text = ChangeMessages("SubOffersPrice").ToString
        كشفحسابعميلToolStripMenuItem.Text = ChangeMessages("SubCustAccRep").ToString
        تسديدذمةعميلToolStripMenuItem.Text = ChangeMessages("SubPayDiptCust").ToString
        GiftVoucherMenuItem.Text = ChangeMessages("SubGiftVoucher").ToString
        ToolStripCustomerAccunt.Text = ChangeMessages("SubGiftVoucherRep").ToString
        إنشاءالعرضToolStripMenuItem.Text = ChangeMessages("SubOffers").ToString
        تفاصيلالعروضToolStripMenuItem.Text = ChangeMessages("SubOffersDetails").ToString
        كسفحسابموردToolStripMenuItem.Text = ChangeMessages("SubSuppAccRep").ToString
        تسديدذمةموردToolStripMenuItem.Text = ChangeMessages("SubPayDebitSupp").ToString
        طلبشراءToolStripMenuItem.Text = ChangeMessages("SubPurchaseOrder").ToString
        فاتورةمشترياتToolStripMenuItem.Text = ChangeMessages("SubPurchaseInvoice").ToString
        مردودمشترياتToolStripMenuItem.Text = ChangeMessages("SubReturnPurchase").ToString
        التقاريرToolStripMenuItem1.Text = ChangeMessages("SubPurchaseRep").ToString
        NetTaxReportToolStripMenuItem.Text = ChangeMessages("SubNetTaxReport").ToString
        المشترياتToolStripMenuItem.Text = ChangeMessages("SubPurchases").ToString
        الترحيلالىالمحاسبةToolStripMenuItem.Text = ChangeMessages("SubAccTrans").ToString
        EnterExpensesType.Text = ChangeMessages("SubEnterExpensesType").ToString
        EnterExpenses.Text = ChangeMessages("SubEnterExpenses").ToString
        تقاريرالمصاريفToolStripMenuItem.Text = ChangeMessages("SubExpensesRep").ToString
        ضبطموادالميزانToolStripMenuItem.Text = ChangeMessages("SubScaleBarcodeSettings").ToString
        صلاحياتالمستخدمينToolStripMenuItem.Text = ChangeMessages("SubUsersPermission").ToString
        إعداداتنقاطالبيعToolStripMenuItem.Text = ChangeMessages("SubSettings").ToString
        ' The caption is set whether or not the backup item is visible, since visibility was
        ' decided in Load from the settings array.
        BackupDataMenuItem.Text = ChangeMessages("SubBackupData").ToString
        اعداداتشاشاتالطلباتToolStripMenuItem.Text = ChangeMessages("SubOrderScreenSettings").ToString
        ScaleSettingsToolStripMenuItem.Text = ChangeMessages("SubScaleSettings").ToString
        أعداداتطولاتالبلياردToolStripMenuItem.Text = ChangeMessages("SubBoolSettings").ToString
        مجموعــاتالطـاولاتToolStripMenuItem.Text = ChangeMessages("SubTabelGroups").ToString
        أعداداتالطاولاتToolStripMenuItem.Text = ChangeMessages("SubTabelSettings").ToString
        تعريفالبنوكToolStripMenuItem.Text = ChangeMessages("SubBankInfo").ToString
        تعريفالفروعToolStripMenuItem.Text = ChangeMessages("SubBranchInfo").ToString
        دفاترالشيكاتToolStripMenuItem.Text = ChangeMessages("SubChecksBook").ToString
        إصدارشيكToolStripMenuItem.Text = ChangeMessages("SubCreateChequ").ToString
        استلامشيكToolStripMenuItem.Text = ChangeMessages("SubRecivedCheck").ToString
        متابعةالشيكاتToolStripMenuItem.Text = ChangeMessages("SubFollowupchecks").ToString
        تقاريرالشيكاتToolStripMenuItem.Text = ChangeMessages("SubchecksRpt").ToString
        الموادالراكدةToolStripMenuItem1.Text = ChangeMessages("SubThestagnantmaterials").ToString
        الموادالمربحةToolStripMenuItem.Text = ChangeMessages("SubProfitablematerials").ToString
        صلاحيةالموادToolStripMenuItem.Text = ChangeMessages("SubexpireItems").ToString
        كشفدوامالموظفينToolStripMenuItem.Text = ChangeMessages("SubEmployeetimeReport").ToString
        موادمرشحةللعروضToolStripMenuItem.Text = ChangeMessages("SubCandidatematerialsforOffering").ToString
        جردالموادToolStripMenuItem.Text = ChangeMessages("SubInventoryofmaterials").ToString
        كشفحركةمادةToolStripMenuItem.Text = ChangeMessages("SubItemMoveingRep").ToString
        ادخالالاقساطToolStripMenuItem.Text = ChangeMessages("SubEnterPremuims").ToString
        كشفالاقساطToolStripMenuItem.Text = ChangeMessages("SubPremuimsRep").ToString
        الاقساطToolStripMenuItem.Text = ChangeMessages("SubPremuims").ToString
        تعريفالمحافظةToolStripMenuItem.Text = ChangeMessages("SubCities").ToString
        تعريفالمناطقToolStripMenuItem.Text = ChangeMessages("SubRegion").ToString
        البيعToolStripMenuItem.Text = ChangeMessages("SubRestMain").ToString
        ' The last captions cover items added after the main groups; every new menu item needs its
        ' own line here to be translated.
        ToolStripMenuItemZIPCode.Text = ChangeMessages("ZipCode").ToString
        احصائياتالمبيعاتToolStripMenuItem.Text = ChangeMessages("SalesAccounting").ToString
        تقريرالانتظارToolStripMenuItem.Text = ChangeMessages("WaitingReport").ToString
    End Sub

    ''' <summary>
    ''' Modal pattern: ShowDialog blocks until the form closes, and Dispose then frees it, since a
    ''' form closed from ShowDialog is only hidden, not disposed.
    ''' </summary>
    Private Sub المستودعاتToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_Store
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Same modal open-then-dispose pattern as the store handler.
    ''' </summary>
    Private Sub المجموعاتالرئيسيةToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_MainCategory
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub المجموعاتالفرعيةToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_SubCategory
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub المجموعاتالنشطةToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_ShortcutGroup
        frm.Dispose()
    End Sub

    Private Sub الوحداتToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_Units
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the customer-group form modally; the MDI handler for customer groups opens the same
    ''' form as a child instead.
    ''' </summary>
    Private Sub مجموعاتالمستخدمينToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        Dim frm As New frm_CustomerGroup
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    ''' <summary>
    ''' MDI pattern: the child opens only when IsLoaded reports no form for the given name, so a
    ''' second click while it is open does nothing. Show returns at once and this form owns the
    ''' child as MdiParent.
    ''' </summary>
    Private Sub معلوماتالعملاءToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If Not IsLoaded("frm_Customer") Then
            Dim frm As New frm_Customer(False, False) ''للادخال
            frm.MdiParent = Me
            frm.Show()
            ' UnVisibleBtn runs only when a new child is actually opened.
            UnVisibleBtn()
        End If
    End Sub

    ''' <summary>
    ''' The same supplier form is also opened by the supplier-definition handler, which passes a
    ''' different name to IsLoaded.
    ''' </summary>
    Private Sub معلوماتالموردينToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If Not IsLoaded("frm_SupplierInfo") Then
            Dim frm As New frm_PurchasesSupplier(1)
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    ''' <summary>
    ''' Opens the company form as a child; the company-info menu handler opens the same form through
    ''' the same guard string.
    ''' </summary>
    Private Sub معلوماتالشركاتToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If Not IsLoaded("frm_Company") Then
            Dim frm As New frm_Company
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    Private Sub إنشاءالعرضToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles إنشاءالعرضToolStripMenuItem.Click
        If Not IsLoaded("frm_Offers") Then
            Dim frm As New frm_Offers
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    Private Sub تفاصيلالعروضToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تفاصيلالعروضToolStripMenuItem.Click
        If Not IsLoaded("frm_OffersDetailsNew") Then
            Dim frm As New frm_OffersDetailsNew
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs)
        If Not IsLoaded("frm_Currency") Then
            Dim frm As New frm_Currency
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    ''' <summary>
    ''' Handles the company-info menu item and shares the frm_Company guard name, so either entry
    ''' finds the other's open window.
    ''' </summary>
    Private Sub معلوماتالشركةToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles lbl_CompanyInfo.Click
        If Not IsLoaded("frm_Company") Then
            Dim frm As New frm_Company
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    ''' <summary>
    ''' MDI child version of the store form, guarded by the name passed to IsLoaded.
    ''' </summary>
    Private Sub معلوماتالمستودعToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معلوماتالمستودعToolStripMenuItem.Click
        If Not IsLoaded("frmStore") Then
            Dim frm As New frm_Store
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub


    ''' <summary>
    ''' Opens the points form as an MDI child once, behind the IsLoaded guard.
    ''' </summary>
    Private Sub معلوماتالنقاطToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معلوماتالنقاطToolStripMenuItem.Click
        If Not IsLoaded("frmpoints") Then
            Dim frm As New frm_points
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If

    End Sub

    ''' <summary>
    ''' The units form opens here as an MDI child, while the unit menu handler without a Handles
    ''' clause opens it modally.
    ''' </summary>
    Private Sub معلوماتالوحداتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tbUnitsDefinition.Click
        If Not IsLoaded("frmUnit") Then
            Dim frm As New frm_Units
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub


    ''' <summary>
    ''' The menu item captioned with the SubCurrecny key opens the currency-setting form.
    ''' </summary>
    Private Sub تعريفنسبالربحToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعريفنسبالربحToolStripMenuItem.Click
        If Not IsLoaded("FrmCurrancySetting") Then
            Dim frm As New Frm_CurrancySetting
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    ''' <summary>
    ''' Employee categories open as an MDI child, guarded by the name given to IsLoaded.
    ''' </summary>
    Private Sub تعريففئاتالموظفينToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعريففئاتالموظفينToolStripMenuItem.Click
        If Not IsLoaded("frmUserGroups") Then
            Dim frm As New frm_UserGroups
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    ''' <summary>
    ''' Opens the employee form as a child; the name passed to IsLoaded decides whether an open copy
    ''' is detected.
    ''' </summary>
    Private Sub تعريفالموظفينToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles تعريفالموظفينToolStripMenuItem1.Click
        If Not IsLoaded("frmUser") Then
            Dim frm As New frm_User
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub


    ''' <summary>
    ''' Opens the supplier form with the same argument as the other supplier handler.
    ''' </summary>
    Private Sub تعريفالموردينToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعريفالموردينToolStripMenuItem.Click
        If Not IsLoaded("frmSupplier") Then
            Dim frm As New frm_PurchasesSupplier(1)
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub


    ''' <summary>
    ''' MDI version of the customer-group form; the modal handler opens the same form type.
    ''' </summary>
    Private Sub فئاتالعملاءToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles فئاتالعملاءToolStripMenuItem.Click
        If Not IsLoaded("frmCustomerGroup") Then
            Dim frm As New frm_CustomerGroup
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub


    ''' <summary>
    ''' Opens the customer form in entry mode.
    ''' </summary>
    Private Sub تعريفالعملاءToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles تعريفالعملاءToolStripMenuItem1.Click
        ' EditCust is reset before the guard, so it is cleared even when the customer form is
        ' already open and no new form is created.
        EditCust = ""
        If Not IsLoaded("frmCustomer") Then
            Dim frm As New frm_Customer(False, False) ''للادخال
            frm.MdiParent = Me
            frm.Show()
            UnVisibleBtn()
        End If
    End Sub

    ''' <summary>
    ''' Opens the employee report form modally and frees it once closed.
    ''' </summary>
    Private Sub تقاريرالأشخاصToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim frm As New frm_Employee
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The volume serial number of the drive the program runs from, or "" when it can't be read.
    ''' </summary>
    Private Function GetDriveSerialNumber() As String
        Try
            ' For a current directory of C:\POS\bin, GetPathRoot gives C:\ and the trim leaves C:,
            ' the form DeviceID uses in Win32_LogicalDisk.
            Dim drive As String = Path.GetPathRoot(Directory.GetCurrentDirectory()).TrimEnd("\"c)
            ' The query asks WMI for the one logical disk whose DeviceID matches the drive letter;
            ' a UNC or other root that matches no DeviceID returns no rows.
            Using searcher As New ManagementObjectSearcher("SELECT VolumeSerialNumber FROM Win32_LogicalDisk WHERE DeviceID = '" & drive & "'")
                For Each disk As ManagementObject In searcher.Get()
                    ' The first matching disk's serial is returned, and leaving through Return
                    ' still disposes the searcher. A Nothing serial throws on ToString and ends in
                    ' the Catch.
                    Return disk("VolumeSerialNumber").ToString
                Next
            End Using
        Catch ex As Exception
        End Try
        ' Reached when no disk matched or any step threw, so callers always get a string, never
        ' Nothing.
        Return ""
    End Function

End Class
