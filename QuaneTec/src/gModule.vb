' Holds application-wide state shared by the forms, plus helpers that bind WinForms ComboBoxes to
' tables returned by the POSBuissnes layer. The Fill helpers fetch a table and set DataSource
' before ValueMember and DisplayMember. Those members are picked by column position or by name,
' and the display column often switches on InterfaceLanguage. Several helpers then call
' OneValueCombo to preselect a lone entry. Other helpers filter keystrokes, reject blank text
' boxes, show or hide the main MDI window's toolbar by how many child forms are open, refresh its
' alert button, and switch the keyboard input language. Many helpers read globals from variables
' and modGame, so those must be set before the helpers run.
Imports System.Globalization

Module gModule

    Public UserID As Integer
    Public UserPass As String 'for run report
    Public FlagCust As Integer
    ''' <summary>
    ''' Shared instance of CustMove. Because CustMove is a Structure, reading objCust into a local
    ''' gives an independent copy, so changes to that copy must be assigned back to objCust before
    ''' other forms can see them.
    ''' </summary>
    Public objCust As CustMove
    ''' <summary>
    ''' Value type that carries a customer's name, price, changed price and subject between forms
    ''' through objCust.
    ''' </summary>
    Structure CustMove
        Dim name As String
        Dim price As Double
        Dim ChangePrice As Double
        Dim subject As String
    End Structure
    Public gCustomerForm As Boolean
    Public gStoreForm As Boolean
    ''' <summary>
    ''' Module-level DataSet. The Fill helpers below declare their own local ds, which shadows this
    ''' field, so they never read or replace it.
    ''' </summary>
    Public ds As DataSet
    Public Property FlagPremuims() As Integer = 0
    ''' <summary>
    ''' Non-generic ArrayList, so its items are stored as Object and must be cast back by whoever
    ''' reads them.
    ''' </summary>
    Public AddBarcode_Arr As New ArrayList
    Public EditCust As String = ""

    '' GS functions
    Public GetSavedPurchaseDT As DataTable
#Region "GSFunctions"
    ''' <summary>
    ''' Binds stores for the current company and local branch. Column 0 becomes the value and column
    ''' 1 the display text, so these helpers depend on the column order the business layer returns.
    ''' </summary>
    Public Sub FillStoresCombos(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.Store.GetAll_StoreInformations(variables.CompID, variables.LocalBranchNo)
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
    End Sub
    Public Sub FillExpensesTypeCombos(ByVal cmb As ComboBox)

        ' The value member is bound by column name while the display member is bound by position,
        ' so renaming ExpType_ID in the query breaks the binding.
        Dim dt As DataTable = POSBuissnes.ExpenseType.SelectAllActive_ExpenseTypeInformations
        cmb.DataSource = dt
        cmb.ValueMember = "ExpType_ID"
        cmb.DisplayMember = dt.Columns(1).ToString
    End Sub

    ''' <summary>
    ''' Takes the branch as a parameter rather than using variables.LocalBranchNo, so callers can
    ''' list categories for another branch.
    ''' </summary>
    Public Sub FillMainCategoryCombo(ByVal cmb As ComboBox, ByVal BranchId As Integer)

        Dim ds As DataSet = POSBuissnes.MainCategory.GetAll_MainCategoryInformations(variables.CompID, BranchId)
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
    End Sub
    ''' <summary>
    ''' Binds the company's branches, selects the local branch, and enables the combo only when that
    ''' branch's BranchType is 0. Any other type locks the combo on the local branch.
    ''' </summary>
    Public Sub fillBranches(ByVal cmb As ComboBox, ByVal CompID As Integer, ByVal vLocalBranch As Integer, Optional ByVal lbl As Label = Nothing)
        Dim dt = New DataTable()
        dt = POSBuissnes.Branchs.GetAll_BranchsInformations(CompID)
        cmb.DataSource = dt
        cmb.ValueMember = "BranchNo"
        If InterfaceLanguage = modGame.InterfaceArabic Then
            cmb.DisplayMember = "BranchNameAr"
        Else
            cmb.DisplayMember = "BranchNameEn"
        End If

        ' Set after DataSource and ValueMember so the value can be matched against the bound
        ' BranchNo column.
        cmb.SelectedValue = vLocalBranch


        Dim lsp As DataRow()

        ' Expects the local branch to exist in the table. lsp(0) raises an exception when Select
        ' returns no row.
        lsp = dt.Select("BranchNo=" & vLocalBranch)
        ' Example: a local branch with BranchType 0 leaves the combo enabled so the user can pick
        ' another branch; BranchType 1 disables it. The optional label is enabled in both cases.
        If lsp(0)("BranchType") = 0 Then
            cmb.Enabled = True
            If Not IsNothing(lbl) Then
                lbl.Enabled = True
            End If
        Else
            cmb.Enabled = False
            If Not IsNothing(lbl) Then
                lbl.Enabled = True

            End If

        End If
    End Sub
    ''' <summary>
    ''' Arabic interface shows column 1; any other language shows column 2.
    ''' </summary>
    Public Sub FillUserGroupCombo(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.UserGroups.GetAll_UserGroupInformations
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        If InterfaceLanguage = modGame.InterfaceArabic Then
            cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        Else
            cmb.DisplayMember = ds.Tables(0).Columns(2).ToString
        End If

    End Sub

    Public Sub FillSupplierCombo(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.Supplier.GetAll_SupplierInformations("")
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        ' Selecting index 0 fails on an empty supplier list, and the empty Catch leaves the combo
        ' with no selection instead of raising.
        Try
            cmb.SelectedIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds subcategories of one main category, or every subcategory when _AllSubCat is True, and
    ''' then selects the first row. Any exception is printed to the debug output and leaves the
    ''' combo unbound.
    ''' </summary>
    Public Sub FillSubCategoryCombo(ByVal MainCatNo As Integer, ByRef cmb As ComboBox, ByVal CompID As Integer, ByVal _BranchID As Integer, Optional ByVal _AllSubCat As Boolean = False)
        Try
            Dim dt As DataTable
            ' When _AllSubCat is True, MainCatNo is not used.
            If _AllSubCat = False Then
                dt = POSBuissnes.SubCategory.GetSubCategoryInformations_ByMainCatID(MainCatNo, CompID, _BranchID).Tables(0)
            Else
                dt = POSBuissnes.SubCategory.GetAll_SubCategoryInformations(CompID, _BranchID)
            End If

            Dim i As Integer = dt.Rows.Count

            ' On an empty result the previous DataSource is unbound and the selection is
            ' cleared.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                cmb.DataSource = Nothing
                cmb.SelectedIndex = -1

                Exit Sub
            End If


            cmb.DataSource = dt
            cmb.ValueMember = dt.Columns(0).ColumnName
            ' Column 1 is displayed when the interface is Arabic and column 2 otherwise, matching
            ' the pattern of the other language-aware helpers.
            cmb.DisplayMember = If(modGame.InterfaceArabic = modGame.InterfaceLanguage,
                                   dt.Columns(1).ColumnName,
                                   dt.Columns(2).ColumnName)


            ' Safe here only because the empty case has already exited, so at least one row is
            ' bound.
            cmb.SelectedIndex = 0

        Catch ex As Exception
            Debug.Print("Error filling subcategory ComboBox: " & ex.Message)
            cmb.DataSource = Nothing
            cmb.SelectedIndex = -1
        End Try

    End Sub

    ''' <summary>
    ''' Selects the first item only when count exceeds 1. Example: count 1 gives SelectedIndex -1,
    ''' and count 3 gives 0. Returns the same ComboBox it received.
    ''' </summary>
    Private Function selectFirstSubCatIfExist(cmb As ComboBox, count As Integer) As ComboBox

        If count > 1 Then
            cmb.SelectedIndex = 0
        Else
            cmb.SelectedIndex = -1
        End If

        Return cmb
    End Function

    ''' <summary>
    ''' The business call returns a DataTable directly, not a DataSet, so no Tables(0) is needed.
    ''' </summary>
    Public Sub FillUnitCombo(ByVal cmb As ComboBox)

        Dim ds As DataTable = POSBuissnes.Unit.GetAll_UnitInformations
        cmb.DataSource = ds
        cmb.ValueMember = ds.Columns(0).ToString
        If InterfaceLanguage = modGame.InterfaceArabic Then
            cmb.DisplayMember = ds.Columns(1).ToString
        Else
            cmb.DisplayMember = ds.Columns(2).ToString
        End If
    End Sub
    Public Sub FillBankCombo(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.Bank.GetAll_BankInformations
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString

    End Sub

    Public Sub FillCreditCard(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.SalesCard.GetAll_Card
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString

    End Sub

    ''' <summary>
    ''' Lists branches of the given bank. On an empty result it unbinds and clears the combo so
    ''' branches from the previously chosen bank do not stay visible.
    ''' </summary>
    Public Sub FillBankBranchCombo(ByVal cmb As ComboBox, ByVal BankNo As Integer)

        Dim ds As DataSet = POSBuissnes.BankBranch.GetBankBranch_ByBankID(BankNo)
        If ds.Tables(0).Rows.Count > 0 Then
            cmb.DataSource = ds.Tables(0)
            cmb.ValueMember = ds.Tables(0).Columns(0).ToString
            cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        Else
            ' DataSource must be cleared first, because a ComboBox with a DataSource refuses
            ' direct changes to Items.
            cmb.DataSource = Nothing
            cmb.Items.Clear()
        End If
    End Sub
    Public Sub FillCustomerCombo(ByVal cmb As ComboBox)
        Dim ds As DataSet = POSBuissnes.Customer.GetAll_CustomerInformations(variables.CompID, variables.LocalBranchNo)
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
    End Sub
    Public Sub FillCustomerGroupsCombos(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.CustomerGroup.GetAll_CustomerGroupInformations(variables.CompID, variables.LocalBranchNo)
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        If InterfaceLanguage = modGame.InterfaceArabic Then
            cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        Else
            ' English text is taken by column name here rather than by position.
            cmb.DisplayMember = ds.Tables(0).Columns("Cust_Group_NameEng").ToString
        End If
        OneValueCombo(cmb)
    End Sub
    Public Sub FillContractGroupsCombos(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.ContractGroup.GetAll_ContractGroupInformations()

        cmb.DataSource = ds.Tables(0)

        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        OneValueCombo(cmb)
    End Sub
    Public Sub Client_Identifier(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.Customer.GetAll_CustomerInformations(variables.CompID, variables.LocalBranchNo)
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        ' Shows customer column 3 instead of the name in column 1. Contract_Identifier below binds
        ' the same table in the same way.
        cmb.DisplayMember = ds.Tables(0).Columns(3).ToString
        OneValueCombo(cmb)
    End Sub
    Public Sub Contract_Identifier(ByVal cmb As ComboBox)

        Dim ds As DataSet = POSBuissnes.Customer.GetAll_CustomerInformations(variables.CompID, variables.LocalBranchNo)
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(3).ToString
        OneValueCombo(cmb)
    End Sub
    ''' <summary>
    ''' Preselects the only entry when the list holds exactly one item. With zero or several items
    ''' the selection is left as binding set it.
    ''' </summary>
    Public Sub OneValueCombo(ByVal cmb As ComboBox)
        If cmb.Items.Count = 1 Then cmb.SelectedIndex = 0
    End Sub
    Public Sub FillPaymentTypeCombos(ByVal cmb As ComboBox)
        Dim ds As DataSet = POSBuissnes.PaymentType.GetAll_PaymentType
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        OneValueCombo(cmb)
    End Sub
    Public Sub FillCustomerGroupStatusCombos(ByVal cmb As ComboBox)
        Dim ds As DataSet = POSBuissnes.CustomerGroupStatus.GetAll_CustomerGroupStatus()
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        ' Unlike the other helpers this tests for English, so every non-English language gets
        ' column 1.
        If InterfaceLanguage = modGame.InterfaceEnglish Then

            cmb.DisplayMember = ds.Tables(0).Columns(2).ToString
        Else
            cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        End If

        OneValueCombo(cmb)
    End Sub
    Public Sub FillTaxCombos(ByVal cmb As ComboBox)
        Dim ds As DataSet = POSBuissnes.TaxTypes.GetAll_TaxInformations()
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        OneValueCombo(cmb)
    End Sub
    Public Sub FillTaxValueCombos(ByVal cmb As ComboBox)
        Dim ds As DataSet = POSBuissnes.Tax.GetAll_TaxValue()
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
        ' Expects at least one tax value. On an empty table setting index 0 raises
        ' ArgumentOutOfRangeException, and nothing here catches it.
        cmb.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Overload that binds branches from POSBuissnes.Rest, with value and display columns in
    ''' reverse order to the other helpers: value from column 1, display from column 0.
    ''' </summary>
    Public Sub fillBranches(ByVal cmb As ComboBox)

        Dim dt As DataTable = POSBuissnes.Rest.GetBranches
        cmb.DataSource = dt
        cmb.ValueMember = dt.Columns(1).ToString
        cmb.DisplayMember = dt.Columns(0).ToString

    End Sub
    ''' <summary>
    ''' Returns True after showing a modal message and focusing the box when its trimmed text is
    ''' blank. Otherwise it reaches End Function and returns the default False.
    ''' </summary>
    Public Function CheckEmptyText(ByVal txt As TextBox) As Boolean

        If txt.Text.Trim = "" Then
            Dim frm As New frm_Msg(SharedFunction.ChangeMessages("Pleaseleavethefieldblank"), False, 0)
            frm.ShowDialog()
            txt.Focus()
            Return True
        End If
    End Function
    Public Enum ValidType
        Number = 1
        Srt = 2
        Dob = 3
    End Enum
    ''' <summary>
    ''' KeyPress filter that marks disallowed characters as handled so they never reach the text
    ''' box. Backspace (code 8) always passes. A key is rejected when its code is at or below min or
    ''' above max.
    ''' </summary>
    Public Sub numeric_(ByVal txt As TextBox, ByVal e As KeyPressEventArgs, Optional ByVal Type As ValidType = ValidType.Number)

        Dim min As Integer
        Dim max As Integer
        Select Case Type
            Case ValidType.Number
                ' Number accepts codes 48 to 57, the digits 0 to 9.
                min = 47
                max = 57


            ' Srt returns before any check, so every key is accepted.
            Case ValidType.Srt
                Exit Sub

            Case ValidType.Dob
                ' Dob accepts codes 46 to 57, which are '.', '/' and the digits.
                min = 45
                max = 57
        End Select
        ' Once the text already holds a '.', min rises to 47, so both '.' and '/' are rejected and
        ' only digits pass. This keeps a second decimal point out.
        If min = 45 Then
            If txt.Text.Contains(".") Then
                min = 47
            End If

        End If
        Dim asciVal As Short = Asc(e.KeyChar)
        If asciVal = 8 Then
            asciVal = 8

        Else
            If asciVal <= min Or asciVal > max Then

                asciVal = 0

            End If
            If asciVal = 0 Then

                e.Handled = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the MainForm toolbar and menus by MDI state, then refreshes the alert button.
    ''' frm.MdiParent must be a MainForm. Any exception, including a failed cast, is swallowed.
    ''' </summary>
    Public Sub VisibleBtn(ByVal frm As Form, ByVal MdiFrm As Form)
        Try
            If MdiFrm.ActiveMdiChild Is Nothing Then

                ' Within a block the last assignment to a control wins. ToolStripMenuItem2 ends up
                ' True, and Btn_Accounting ends up following ShowAcc.
                CType(frm.MdiParent, MainForm).ToolStripMenuItem2.Visible = GSShowPurch
                CType(frm.MdiParent, MainForm).btn_PurchaseReportMaker.Visible = GSShowPurch
                CType(frm.MdiParent, MainForm).btn_Pucchase.Visible = GSShowPurch
                CType(frm.MdiParent, MainForm).btn_Products.Visible = True
                CType(frm.MdiParent, MainForm).btn_SalesReport.Visible = True
                CType(frm.MdiParent, MainForm).btn_UserInformation.Visible = True
                CType(frm.MdiParent, MainForm).btn_SettingPrograme.Visible = True
                CType(frm.MdiParent, MainForm).btn_Tranning.Visible = True
                CType(frm.MdiParent, MainForm).btnInvoice.Visible = True
                CType(frm.MdiParent, MainForm).Btn_Accounting.Visible = True
                CType(frm.MdiParent, MainForm).btn_KeyBoard.Visible = True
                CType(frm.MdiParent, MainForm).ToolStripMenuItem2.Visible = True
                CType(frm.MdiParent, MainForm).FlowLayoutPanel1.Visible = True
                CType(frm.MdiParent, MainForm).PurchMenuItem.Visible = GSShowPurch
                CType(frm.MdiParent, MainForm).Btn_Accounting.Visible = ShowAcc
                CType(frm.MdiParent, MainForm).ToolStripMenuItem11.Visible = ShowAcc
                CType(frm.MdiParent, MainForm).BackupDataMenuItem.Visible = ShowBackup


            Else
                ' With exactly one child open the toolbar is shown as in the no-child case, with
                ' Panel1 also shown. With more children every item is hidden.
                If MdiFrm.MdiChildren.Length = 1 Then

                    CType(frm.MdiParent, MainForm).ToolStripMenuItem2.Visible = GSShowPurch
                    CType(frm.MdiParent, MainForm).btn_PurchaseReportMaker.Visible = GSShowPurch
                    CType(frm.MdiParent, MainForm).btn_Pucchase.Visible = GSShowPurch
                    CType(frm.MdiParent, MainForm).btn_Products.Visible = True
                    CType(frm.MdiParent, MainForm).btn_SalesReport.Visible = True
                    CType(frm.MdiParent, MainForm).btn_UserInformation.Visible = True
                    CType(frm.MdiParent, MainForm).btn_SettingPrograme.Visible = True
                    CType(frm.MdiParent, MainForm).btn_Tranning.Visible = True
                    CType(frm.MdiParent, MainForm).btnInvoice.Visible = True
                    CType(frm.MdiParent, MainForm).Btn_Accounting.Visible = True
                    CType(frm.MdiParent, MainForm).btn_KeyBoard.Visible = True
                    CType(frm.MdiParent, MainForm).PurchMenuItem.Visible = True
                    CType(frm.MdiParent, MainForm).ToolStripMenuItem2.Visible = True
                    CType(frm.MdiParent, MainForm).FlowLayoutPanel1.Visible = True
                    CType(frm.MdiParent, MainForm).PurchMenuItem.Visible = GSShowPurch
                    CType(frm.MdiParent, MainForm).Btn_Accounting.Visible = ShowAcc
                    CType(frm.MdiParent, MainForm).ToolStripMenuItem11.Visible = ShowAcc
                    CType(frm.MdiParent, MainForm).BackupDataMenuItem.Visible = ShowBackup
                    CType(frm.MdiParent, MainForm).Panel1.Visible = True
                Else
                    ' Hides every item, including the ones gated by GSShowPurch, ShowAcc and
                    ' ShowBackup, whatever those flags hold.
                    CType(frm.MdiParent, MainForm).ToolStripMenuItem2.Visible = False
                    CType(frm.MdiParent, MainForm).PurchMenuItem.Visible = False
                    CType(frm.MdiParent, MainForm).btn_PurchaseReportMaker.Visible = False
                    CType(frm.MdiParent, MainForm).btn_Pucchase.Visible = False
                    CType(frm.MdiParent, MainForm).btn_Products.Visible = False
                    CType(frm.MdiParent, MainForm).btn_SalesReport.Visible = False
                    CType(frm.MdiParent, MainForm).btn_UserInformation.Visible = False
                    CType(frm.MdiParent, MainForm).btn_SettingPrograme.Visible = False
                    CType(frm.MdiParent, MainForm).btn_Tranning.Visible = False
                    CType(frm.MdiParent, MainForm).btnInvoice.Visible = False
                    CType(frm.MdiParent, MainForm).Btn_Accounting.Visible = False
                    CType(frm.MdiParent, MainForm).btn_KeyBoard.Visible = False
                    CType(frm.MdiParent, MainForm).PurchMenuItem.Visible = False
                    CType(frm.MdiParent, MainForm).ToolStripMenuItem2.Visible = False
                    CType(frm.MdiParent, MainForm).FlowLayoutPanel1.Visible = False
                    CType(frm.MdiParent, MainForm).Btn_Accounting.Visible = False
                    CType(frm.MdiParent, MainForm).ToolStripMenuItem11.Visible = False
                    CType(frm.MdiParent, MainForm).BackupDataMenuItem.Visible = False
                    CType(frm.MdiParent, MainForm).Panel1.Visible = False
                End If

            End If
            ' Alerts for the current language feed both the button and gv_data. An empty table
            ' still rebinds gv_data, which clears the grid.
            Dim dt As DataTable = POSBuissnes.Allert.SelectAllertToMain(InterfaceLanguage)
            If dt.Rows.Count > 0 Then
                CType(frm.MdiParent, MainForm).Btn_Alerts.Visible = True
                CType(frm.MdiParent, MainForm).Btn_Alerts.ForeColor = Color.Red
                CType(frm.MdiParent, MainForm).Btn_Alerts.BackColor = Color.Red
                ' The button text is the alert count. Example: 4 rows shows "4" on a red button.
                CType(frm.MdiParent, MainForm).Btn_Alerts.Text = CStr(dt.Rows.Count)
                CType(frm.MdiParent, MainForm).gv_data.DataSource = dt
            Else
                CType(frm.MdiParent, MainForm).Btn_Alerts.Visible = False
                CType(frm.MdiParent, MainForm).Btn_Alerts.ForeColor = Color.RoyalBlue
                CType(frm.MdiParent, MainForm).Btn_Alerts.BackColor = Color.White
                CType(frm.MdiParent, MainForm).Btn_Alerts.Text = ""
                CType(frm.MdiParent, MainForm).gv_data.DataSource = dt
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub FillLanguageCombos(ByVal cmb As ComboBox)
        Dim ds As DataSet = POSBuissnes.programsettings.GetAll_Language()
        cmb.DataSource = ds.Tables(0)
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString
    End Sub
    ''' <summary>
    ''' "En" switches input to English. Any other string switches to Arabic.
    ''' </summary>
    Public Sub ChangeLang(ByVal LanStr As String)
        If LanStr = "En" Then
            ' First picks the first installed input language whose culture display name,
            ' uppercased, starts with "EN". The FromCulture assignment below then replaces that
            ' choice.
            For Each ip As InputLanguage In InputLanguage.InstalledInputLanguages
                If ip.Culture.DisplayName.ToUpper.StartsWith("EN") Then
                    InputLanguage.CurrentInputLanguage = ip
                    Exit For
                End If
            Next

            ' The final choice is the input language installed for en-US. On the other branch the
            ' final choice is the one installed for the neutral "ar" culture.
            Dim userCulture = New CultureInfo("en-US")
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(userCulture)
        Else


            For Each ip As InputLanguage In InputLanguage.InstalledInputLanguages
                If ip.Culture.DisplayName.ToUpper.StartsWith("AR") Then
                    InputLanguage.CurrentInputLanguage = ip
                    Exit For
                End If
            Next

            Dim culture As New CultureInfo("ar")
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(culture)


        End If

    End Sub
#End Region
    ''' <summary>
    ''' Shared Int16 settings read by other forms. They start at 0.
    ''' </summary>
    Public CaptureType As Int16 = 0
    Public ItemImage As Int16 = 0
    Public ViewImage As Int16 = 0

    ''' <summary>
    ''' Holds the on-screen keyboard process so other code can check or close it later.
    ''' </summary>
    Public OskKeyboardMain As Process
    Public EncPass As String = ""

End Module

''' <summary>
''' Page settings of the message pages; EnumeratorPage is the number of seconds frm_ErrorsPage
''' stays open (its opr).
''' </summary>
Public Class clsgModule
    ''' <summary>
    ''' Its single member, opc_I, has the value 3.
    ''' </summary>
    Public Enum EnumeratorPage
        opc_I = 3
    End Enum
End Class
