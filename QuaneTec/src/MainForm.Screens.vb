Partial Public Class MainForm
    ''' <summary>
    ''' Opens frm as a child window unless one of its name is already open (that one is brought to
    ''' the front and frm is dropped), then hides the main buttons as the other menu items do; they
    ''' come back when it closes, as gModule.VisibleBtn brings them back for the children that call it.
    ''' </summary>
    Private Sub ShowChild(ByVal frm As Form)
        ' The check uses the new instance's Name, not its type. Two instances of the same form
        ' class share that name, so a second click finds the first one open. The two Frm_Premiums
        ' entries also share it, so only one of them can be open at a time.
        If IsLoaded(frm.Name) Then
            ' The caller has already run the constructor, so this instance exists only to supply
            ' its name. It is disposed without ever being shown, and the copy already open keeps
            ' whatever tab or state it had.
            frm.Dispose()
        Else
            frm.MdiParent = Me
            ' The lambda captures this frm and this form. When the child closes, VisibleBtn
            ' receives exactly the window that hid the buttons. The handler is attached before
            ' Show, so it is in place for every close that follows.
            AddHandler frm.FormClosed, Sub() VisibleBtn(frm, Me)
            frm.Show()
            ' This runs after Show returns. The child's Load has therefore already run while the
            ' main buttons were still visible.
            UnVisibleBtn()
        End If
    End Sub

    Private Sub btnInvoice_Click(sender As Object, e As EventArgs) Handles btnInvoice.Click
        ' The front office is modal, so the main window waits until the cashier closes it. It
        ' receives the same administrator row that Load used for the rights.
        Dim frm As New frmFrontOffice
        frm.dtCashier = dtAdministratorInformation
        frm.ShowDialog()
        ' A form shown with ShowDialog is only hidden when it closes, not disposed. Disposing it
        ' here releases it each time the button is clicked.
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' One purchase screen takes every voucher: the order, the return and the others are chosen on
    ''' its payment window.
    ''' </summary>
    Private Sub btn_Pucchase_Click(sender As Object, e As EventArgs) Handles btn_Pucchase.Click, فاتورةمشترياتToolStripMenuItem.Click, _
        طلبشراءToolStripMenuItem.Click, مردودمشترياتToolStripMenuItem.Click, المشترياتToolStripMenuItem.Click
        ' A new purchase screen is built on every click, whichever of the five handled items
        ' raised it. It is modal, like the invoice screen, so no IsLoaded check is needed.
        Dim frm As New frmPurchase
        frm.dtCashier = dtAdministratorInformation
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' A disabled button raises no Click, but the menu item still does. The Enabled check is
    ''' therefore the only thing that keeps the menu entry from opening the products screen.
    ''' </summary>
    Private Sub btn_Products_Click(sender As Object, e As EventArgs) Handles btn_Products.Click, تعريفالموادToolStripMenuItem.Click
        ' The menu item follows the same ShowProducts right that enables the button.
        If btn_Products.Enabled Then ShowChild(New frm_Products)
    End Sub

    Private Sub btn_SalesReport_Click(sender As Object, e As EventArgs) Handles btn_SalesReport.Click
        ShowChild(New frm_salesreportmaker)
    End Sub

    Private Sub btn_SettingPrograme_Click(sender As Object, e As EventArgs) Handles btn_SettingPrograme.Click, إعداداتنقاطالبيعToolStripMenuItem.Click
        ShowChild(New frm_ProgramSettings)
    End Sub

    Private Sub btn_UserInformation_Click(sender As Object, e As EventArgs) Handles btn_UserInformation.Click
        ShowChild(New frm_User)
    End Sub

    Private Sub btn_Tranning_Click(sender As Object, e As EventArgs) Handles btn_Tranning.Click
        Try
            ' Process.Start with a plain string hands it to the shell's default handler.
            Dim MyUrl As String = "https://www.youtube.com/watch?v=TR9iMoAuZxw"
            ' Any failure to start a handler is swallowed, so the click then simply does nothing.
            Process.Start(MyUrl)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Btn_Accounting_Click(sender As Object, e As EventArgs) Handles Btn_Accounting.Click
        ShowChild(New AccountSetting)
    End Sub

    ''' <summary>The alert count shows or hides the grid of alerts that Load filled.</summary>
    Private Sub Btn_Alerts_Click(sender As Object, e As EventArgs) Handles Btn_Alerts.Click
        ' The grid was bound in Load even when no alerts were found. Showing it with no rows
        ' displays an empty grid.
        gv_data.Visible = Not gv_data.Visible
        ' The grid is brought to the front only when it is shown, so it sits over the button panel
        ' and any child window. Hiding it needs no restacking.
        If gv_data.Visible Then gv_data.BringToFront()
    End Sub

    ''' <summary>A PictureBox draws no Text: the badge draws the alert count that Load and VisibleBtn give it.</summary>
    Private Sub Btn_Alerts_Paint(sender As Object, e As PaintEventArgs) Handles Btn_Alerts.Paint
        ' Load sets Text to the alert count and to "" when there are none. An empty Text draws
        ' nothing, and for example 3 alerts draw a white "3" centred on the badge.
        TextRenderer.DrawText(e.Graphics, Btn_Alerts.Text, Btn_Alerts.Font, Btn_Alerts.ClientRectangle, Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Close from code reports CloseReason.UserClosing. FormClosing below therefore brings the
        ' login window back, just as closing with the title-bar button does.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Records the sign-out as the sales screen does and, when the user closes the window, brings
    ''' back the login window that hid itself when it opened this one.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The sign-out entry is written before the window closes. Any error from AddUserInOut
            ' is swallowed, so a failed write never blocks closing.
            POSBuissnes.UserInOut.AddUserInOut(My.Settings.UserId, Now.Date, Now.Date, Date.Now, 2)
        Catch ex As Exception
        End Try
        ' Only UserClosing shows the login window again. Closes from a Windows shutdown or an
        ' application exit leave it hidden. The Me.Close in Load after a failed drive check also
        ' counts as UserClosing.
        If e.CloseReason = CloseReason.UserClosing Then frm_Login.Show()
    End Sub

    Private Sub BackupDataMenuItem_Click(sender As Object, e As EventArgs) Handles BackupDataMenuItem.Click
        ShowChild(New frm_BackupRestore(True))
    End Sub

    Private Sub BeginCashToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeginCashToolStripMenuItem.Click
        ShowChild(New frm_BeginCash)
    End Sub

    Private Sub CashDrawar_Click(sender As Object, e As EventArgs) Handles CashDrawar.Click
        ShowChild(New frm_UserCashDawaer)
    End Sub

    Private Sub EnterExpensesType_Click(sender As Object, e As EventArgs) Handles EnterExpensesType.Click
        ShowChild(New frm_ExpensesType)
    End Sub

    Private Sub EnterExpenses_Click(sender As Object, e As EventArgs) Handles EnterExpenses.Click
        ShowChild(New frm_Expenses)
    End Sub

    Private Sub تقاريرالمصاريفToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تقاريرالمصاريفToolStripMenuItem.Click
        ShowChild(New frm_ExpensesRep)
    End Sub

    Private Sub معاملتحويلالموادToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معاملتحويلالموادToolStripMenuItem.Click
        ShowChild(New frm_UnitConvertion)
    End Sub

    Private Sub GiftVoucherMenuItem_Click(sender As Object, e As EventArgs) Handles GiftVoucherMenuItem.Click
        ShowChild(New frm_Giftvoucher)
    End Sub

    Private Sub ToolStripCustomerAccunt_Click(sender As Object, e As EventArgs) Handles ToolStripCustomerAccunt.Click
        ShowChild(New frm_customeraccount)
    End Sub

    Private Sub MovingQtyMenuItem_Click(sender As Object, e As EventArgs) Handles MovingQtyMenuItem.Click
        ShowChild(New frm_MoveQuantity)
    End Sub

    Private Sub NetTaxReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NetTaxReportToolStripMenuItem.Click
        ShowChild(New frm_TaxReport)
    End Sub

    Private Sub PrintBarcodeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintBarcodeToolStripMenuItem.Click
        ShowChild(New frm_PrintBarcode)
    End Sub

    Private Sub طباعةباركودالموادToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles طباعةباركودالموادToolStripMenuItem.Click
        ShowChild(New frm_BarcodePrint)
    End Sub

    Private Sub ScaleSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScaleSettingsToolStripMenuItem.Click
        ShowChild(New frm_ScaleSettings)
    End Sub

    Private Sub SetupScreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetupScreenToolStripMenuItem.Click
        ShowChild(New Frm_SetUpTools)
    End Sub

    Private Sub ToolStripMenuItemZIPCode_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemZIPCode.Click
        ' The arguments are passed exactly as given here. ShowChild uses the constructed instance
        ' only if no frm_ZipCode is already open.
        ShowChild(New frm_ZipCode(-1, -1))
    End Sub

    Private Sub ToolStripMenuItem_Rental_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Rental.Click
        ShowChild(New frm_Rental)
    End Sub

    Private Sub ToolStripMenuItemمعلوماتالفروع_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemمعلوماتالفروع.Click
        ShowChild(New frm_Branch)
    End Sub

    Private Sub TransferBranchsMenuItem_Click(sender As Object, e As EventArgs) Handles TransferBranchsMenuItem.Click
        ShowChild(New Frm_TranBranch)
    End Sub

    Private Sub UpdateBranchsMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateBranchsMenuItem.Click
        ShowChild(New frm_BranchesUpdate)
    End Sub

    Private Sub مبيعاتالفروعToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles مبيعاتالفروعToolStripMenuItem1.Click
        ShowChild(New frm_CashInBranches)
    End Sub

    Private Sub أعداداتالطاولاتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles أعداداتالطاولاتToolStripMenuItem.Click
        ShowChild(New frm_BilliardsTable)
    End Sub

    Private Sub مجموعــاتالطـاولاتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مجموعــاتالطـاولاتToolStripMenuItem.Click
        ShowChild(New frm_GroupTableBilliards)
    End Sub

    Private Sub ادخالالاقساطToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ادخالالاقساطToolStripMenuItem.Click
        ' The object initializer sets IsDetails before ShowChild shows the form, so the value is
        ' in place by its Load. The statement entry below leaves IsDetails at its default.
        ShowChild(New Frm_Premiums With {.IsDetails = False})
    End Sub

    Private Sub كشفالاقساطToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles كشفالاقساطToolStripMenuItem.Click
        ShowChild(New Frm_Premiums)
    End Sub

    Private Sub استيرادمناكسلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles استيرادمناكسلToolStripMenuItem.Click
        ShowChild(New Frm_ImportExcel)
    End Sub

    Private Sub اعداداتشاشاتالطلباتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles اعداداتشاشاتالطلباتToolStripMenuItem.Click
        ShowChild(New frm_ScreensSettings)
    End Sub

    Private Sub البيعToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles البيعToolStripMenuItem.Click
        ' The sales menu entry reuses the invoice handler. Both open the same modal front office
        ' with the same cashier row.
        btnInvoice_Click(sender, e)
    End Sub

    Private Sub التذكيراتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles التذكيراتToolStripMenuItem.Click
        ShowChild(New frm_Allert)
    End Sub

    Private Sub الضرائبToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles الضرائبToolStripMenuItem.Click
        ShowChild(New frm_TaxInfo)
    End Sub

    Private Sub العميلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles العميلToolStripMenuItem.Click
        ' The contract entries share one form class each. A second click while one is open only
        ' disposes the new instance.
        ShowChild(New frm_Contract)
    End Sub

    Private Sub مجموعةالعميلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مجموعةالعميلToolStripMenuItem.Click
        ShowChild(New frm_ContractGroup)
    End Sub

    Private Sub المجموعاتالرئيسيةللموادToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles المجموعاتالرئيسيةللموادToolStripMenuItem.Click
        ShowChild(New frm_MainCategory)
    End Sub

    Private Sub المجموعاتالفرعيةللموادToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles المجموعاتالفرعيةللموادToolStripMenuItem.Click
        ShowChild(New frm_SubCategory)
    End Sub

    Private Sub مجموعاتتعملباللمسToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مجموعاتتعملباللمسToolStripMenuItem.Click
        ShowChild(New frm_ShortcutGroup)
    End Sub

    Private Sub إضافةموادلمجموعاتاللمسToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles إضافةموادلمجموعاتاللمسToolStripMenuItem.Click
        ShowChild(New frm_ShortcutItems)
    End Sub

    Private Sub الموادالبديلةToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles الموادالبديلةToolStripMenuItem.Click
        ShowChild(New frm_AlternativeProducts)
    End Sub

    Private Sub الموادالملحقةToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles الموادالملحقةToolStripMenuItem.Click
        ShowChild(New frm_RelatedMaterialOfProduct2)
    End Sub

    Private Sub ملاحظاتالموادToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ملاحظاتالموادToolStripMenuItem.Click
        ShowChild(New frm_ProductNote)
    End Sub

    Private Sub بطاقاتالائتمانToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بطاقاتالائتمانToolStripMenuItem.Click
        ShowChild(New frm_SalesCard)
    End Sub

    Private Sub تسديدذمةعميلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تسديدذمةعميلToolStripMenuItem.Click
        ShowChild(New frm_ReceiptVoucher)
    End Sub

    Private Sub كشفحسابعميلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles كشفحسابعميلToolStripMenuItem.Click
        ShowChild(New frm_CreditCustomer)
    End Sub

    Private Sub كسفحسابموردToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles كسفحسابموردToolStripMenuItem.Click
        ShowChild(New frm_CreditSuplier)
    End Sub

    Private Sub تعريفالبنوكToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعريفالبنوكToolStripMenuItem.Click
        ShowChild(New frm_Bank)
    End Sub

    Private Sub تعريفالفروعToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعريفالفروعToolStripMenuItem.Click
        ShowChild(New frm_BankBranch)
    End Sub

    Private Sub تعريفالشركاتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعريفالشركاتToolStripMenuItem.Click
        ShowChild(New frm_Company)
    End Sub

    Private Sub تعريفالمحافظةToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعريفالمحافظةToolStripMenuItem.Click
        ShowChild(New Frm_Cities)
    End Sub

    Private Sub تعريفالمناطقToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تعريفالمناطقToolStripMenuItem.Click
        ShowChild(New Frm_Region)
    End Sub

    Private Sub دفاترالشيكاتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles دفاترالشيكاتToolStripMenuItem.Click
        ShowChild(New frm_ChequeBook)
    End Sub

    Private Sub دوامالموظفينToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles دوامالموظفينToolStripMenuItem.Click
        ShowChild(New Frm_Attendance)
    End Sub

    Private Sub صورالاعفاءالضريبيToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles صورالاعفاءالضريبيToolStripMenuItem.Click
        ShowChild(New Frm_InvoiceFromTax)
    End Sub

    Private Sub فتحواغلاقنقطةToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles فتحواغلاقنقطةToolStripMenuItem.Click
        ShowChild(New Frm_CloseCash)
    End Sub

    Private Sub مراسلةالعملاءToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مراسلةالعملاءToolStripMenuItem.Click
        ShowChild(New Frm_SMS)
    End Sub

    Private Sub مندوبينالمبيعاتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مندوبينالمبيعاتToolStripMenuItem.Click
        ShowChild(New Frm_SalesManInfo)
    End Sub

    Private Sub تسديدذمةموردToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تسديدذمةموردToolStripMenuItem.Click
        ' The constructor arguments are fixed here. The copy already open, if any, keeps the
        ' values it was built with.
        ShowChild(New frm_PaymentVoucher(0, -1, "", "", ""))
    End Sub

    Private Sub استعلامالنقدToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles استعلامالنقدToolStripMenuItem.Click
        ' The user who opened the screen is set through the initializer, so it is known before the
        ' form loads.
        ShowChild(New frmReceiptCash With {.nUserIDThatOpenThisForm = My.Settings.UserId})
    End Sub

    Private Sub btn_PurchaseReportMaker_Click(sender As Object, e As EventArgs) Handles btn_PurchaseReportMaker.Click, التقاريرToolStripMenuItem1.Click
        ShowChild(New frm_AllPurchasesOfTheCurrentDay)
    End Sub

    ''' <summary>
    ''' The sales statistics, the stock count and the old (stagnant) items are pages of the sales
    ''' report screen, under its right.
    ''' </summary>
    Private Sub btn_SalesAccounting_Click(sender As Object, e As EventArgs) Handles btn_SalesAccounting.Click, احصائياتالمبيعاتToolStripMenuItem.Click, _
        جردالموادToolStripMenuItem.Click, الموادالراكدةToolStripMenuItem1.Click
        ' All three entries follow the sales report right that Load set from OperSalesReport. When
        ' it is off, the click does nothing and no form is built.
        If Not btn_SalesReport.Enabled Then Exit Sub
        Dim frm As New frm_salesreportmaker
        ' The tab is chosen by sender. The stock count item gives TabP_Jard and the stagnant items
        ' item gives TabP_OldItems. The button and the statistics item fall through to
        ' TabP_SalesStatistics. The tab is set before ShowChild, so a newly shown report opens on
        ' it.
        frm.TabControl1.SelectedTab = If(sender Is جردالموادToolStripMenuItem, frm.TabP_Jard, If(sender Is الموادالراكدةToolStripMenuItem1, frm.TabP_OldItems, frm.TabP_SalesStatistics))
        ShowChild(frm)
    End Sub

    ''' <summary>The scale items and an item's movements are pages of the item card, under its right.</summary>
    Private Sub ضبطموادالميزانToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ضبطموادالميزانToolStripMenuItem.Click, كشفحركةمادةToolStripMenuItem.Click
        ' This follows the same ShowProducts right that enables btn_Products, so the two item-card
        ' pages stay closed when the products screen is closed to the user.
        If Not btn_Products.Enabled Then Exit Sub
        Dim frm As New frm_Products
        ' The item movement entry selects TabP_ItemTransactions, and any other sender (the scale
        ' entry) selects TabP_ScaleItems. If an item card is already open, this choice is
        ' discarded with the new instance.
        frm.TabControlProducts.SelectedTab = If(sender Is كشفحركةمادةToolStripMenuItem, frm.TabP_ItemTransactions, frm.TabP_ScaleItems)
        ShowChild(frm)
    End Sub

    ''' <summary>
    ''' Posting to the accounts is done from the account integration page of the settings (shown
    ''' while setting 217 is on, as the Accounting menu is).
    ''' </summary>
    Private Sub الترحيلالىالمحاسبةToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles الترحيلالىالمحاسبةToolStripMenuItem.Click, ترحيلToolStripMenuItem.Click
        Dim frm As New frm_ProgramSettings
        ' Both posting entries select the account integration page before the settings form is
        ' shown. This only takes effect when no settings window is already open.
        frm.integrationTab.SelectedTab = frm.TabP_TabAccountIntegration
        ShowChild(frm)
    End Sub

    ''' <summary>The waiting report: the held orders of the chosen days, with their items.</summary>
    Private Sub تقريرالانتظارToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تقريرالانتظارToolStripMenuItem.Click
        ShowChild(New Frm_HoldSMS)
    End Sub

    ''' <summary>The agent's contact details are those that the title bar shows.</summary>
    Private Sub الاتصالبالوكيلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles الاتصالبالوكيلToolStripMenuItem.Click, الإتصالبالوكيلToolStripMenuItem.Click
        ' The title text built at load is passed as the message. Using disposes the modal dialog
        ' when it closes.
        Using frm As New frm_Msg(Me.Text)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub btn_KeyBoard_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard.Click
        ' A new keyboard is started only when none was started or the last one has exited. A
        ' running keyboard is left alone, so repeated clicks do not stack copies.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            ' Close releases the Process object of the exited keyboard before its field is
            ' replaced.
            If oskProcess IsNot Nothing Then oskProcess.Close()
            oskProcess = Process.Start("osk")
        End If
    End Sub

    ''' <summary>
    ''' Keys typed on the main window gather in keyDownStrting, as on the login window's hidden
    ''' buttons (Backspace clears them); the connection code opens the database connection window.
    ''' </summary>
    Private Sub MainForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, MenuStrip1.KeyDown, btnInvoice.KeyDown
        If e.KeyCode = Keys.Back Then
            ' Backspace empties the buffer. Because the whole buffer must equal a code, any stray
            ' key typed before the code blocks a match until Backspace is pressed.
            keyDownStrting = ""
        Else
            ' The key code is converted to a character by its numeric value. Keys.A (65) gives "A"
            ' and the top-row Keys.D1 (49) gives "1". Other keys, such as Shift (16), add control
            ' characters that Trim does not remove.
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If
        ' Either of the two codes on Branchs opens the connection window. Trim and ToUpper make
        ' surrounding spaces and letter case irrelevant.
        If keyDownStrting.Trim.ToUpper = Branchs.SetDatabaseConnection Or keyDownStrting.Trim.ToUpper = Branchs.SetDatabaseConnection2 Then
            ' The buffer is cleared before the dialog opens, so the same keys must be typed again
            ' to reopen it.
            keyDownStrting = ""
            Using frm As New frm_SetDatabaseConnection(False)
                frm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Refreshes order screen 1 while it is open (the screen that the login or the Screen orders
    ''' button opened), so that it shows the orders sold or held since; the load starts the timer.
    ''' </summary>
    Private Sub TimerScreen1_Tick(sender As Object, e As EventArgs) Handles TimerScreen1.Tick
        ' ToList copies the open-form list first, so a screen that closes or opens during a
        ' refresh does not break the loop. When no order screen is open, the tick does nothing.
        For Each screen As frm_OrderSecreen1X In Application.OpenForms.OfType(Of frm_OrderSecreen1X)().ToList()
            ' Every open instance is refreshed on each tick. The interval is the timer's own, and
            ' the timer is started in Load.
            screen.btnExecute_Click()
        Next
    End Sub

    Private Sub صلاحياتالمستخدمينToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles صلاحياتالمستخدمينToolStripMenuItem.Click
        ShowChild(New Frm_permissions)
    End Sub

    Private Sub كشفدوامالموظفينToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles كشفدوامالموظفينToolStripMenuItem.Click
        ShowChild(New frm_Personalreportmaker)
    End Sub

    Private Sub تسجيلالنسخةToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تسجيلالنسخةToolStripMenuItem.Click
        ' Activation runs as a modal dialog, and Using disposes it once it closes.
        Using frm As New frm_ActivateTheProgram
            frm.ShowDialog()
        End Using
    End Sub
End Class
