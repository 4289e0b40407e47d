' Sets up a user-maintenance form and copies one user's stored record into its controls. The Load
' handler binds the branch, user group, end-shift and language lists, masks the password boxes and
' positions the form. It hides the permission tab when the logged-in user lacks that right, then
' disables the edit panels. fillDataInForm then reads the user tied to the selected tree node and
' writes each column into a text box, check box, combo, radio button, picture or colour swatch. It
' depends on Load having bound the combos and filled cmbEndShift first, since it selects by value
' and by index.
Imports System.Data.DataSet
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports AxWMPLib
Imports POSBuissnes

Partial Public Class frm_User
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parent of the current working directory, not of the executable; fillDataInForm looks for
    ''' user pictures in its Images\Users folder.
    ''' </summary>
    Dim mypath As New DirectoryInfo(System.IO.Path.Combine(Environment.CurrentDirectory, ".."))
    Dim LangChange As Boolean = False
    Dim UserGroupIndex As Integer = 1
    ''' <summary>
    ''' Login name exactly as fillDataInForm last loaded it.
    ''' </summary>
    Dim oldName As String = ""
    Public AllowedOpCash As Boolean = False
    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so it acts before any designer control
    ''' exists.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        ChangeLayoutLanguage()
        InitializeComponent()

    End Sub

#Region "Form Control"
    Private Sub frmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        SharedFunction.ChangeLanguage(Me)
        ' The branch combo is filled and set to the local branch first, because the user group
        ' query just below reads its SelectedValue.
        fillBranches(cmbBranches, CompID, LocalBranchNo, CType(lbl_BranchD, System.Windows.Forms.Label))
        cmbBranches.SelectedValue = LocalBranchNo
        cmbUserType.DataSource = User.dtGetUserGroup(CompID, cmbBranches.SelectedValue)
        ' DisplayMember is set only for Arabic or English; with any other interface language it
        ' stays unset.
        If InterfaceLanguage = InterfaceArabic Then
            cmbUserType.DisplayMember = "UserGroup_ADesc"
        ElseIf InterfaceLanguage = InterfaceEnglish Then
            cmbUserType.DisplayMember = "UserGroup_EDesc"
        End If

        cmbUserType.ValueMember = "UserGroup_ID"
        ' Selects the third group by position, so the group table needs at least three rows or
        ' this throws.
        cmbUserType.SelectedIndex = 2

        cmbLang.DataSource = User.dtGetUserLang()
        cmbLang.DisplayMember = "Desc"
        cmbLang.ValueMember = "ID"
        ' Capping both pickers at today keeps a hire or birth date from being set in the future.
        txtHireDate.MaxDate = Date.Now.Date
        txtBirthDate.MaxDate = Date.Now.Date
        '' Load TreeView Of Users
        Load_TreeUsers()

        gModule.FillUserGroupCombo(cmbUserType)
        txtImgPath.Visible = False
        BtnLogo.Visible = False
        lbl_ImageName.Visible = False

        ' Masking is applied only when the matching show box is unchecked at load time.
        If cmbPassShow.Checked = False Then
            txtPassword.PasswordChar = "*"
            txtConfirmPW.PasswordChar = "*"
        End If
        If CB_PasswordsShow.Checked = False Then
            txtWastedPassword.PasswordChar = "*"
            txtClearItems.PasswordChar = "*"
            txtSamplePassword.PasswordChar = "*"
            txtStaffMealPassword.PasswordChar = "*"
            txtReturnProductPassword.PasswordChar = "*"
            txtOpenCashPassword.PasswordChar = "*"
            txtDeleteItemOfGrid.PasswordChar = "*"
            txtPrintInvoice.PasswordChar = "*"
            txtReceiptVouchaers.PasswordChar = "*"
            txtPWAddNewItem.PasswordChar = "*"
            txtPrintProforma.PasswordChar = "*"
            txtChangePrice.PasswordChar = "*"
            txtExitFromSalesScreen.PasswordChar = "*"
            txtPWDBtnSplit.PasswordChar = "*"
        End If
        '==========================================================
        '== Center Screen Drawing 
        Dim rec As Rectangle = Screen.FromControl(Me).WorkingArea
        ' Centres the form in the screen's work area. Example: a work area with top 0 and height
        ' 1040 and a form 600 high gives Top = 0 + (520 - 300) = 220. The "/" gives a Double that
        ' is rounded into the Integer property.
        Me.Top = rec.Top + (rec.Height / 2 - Me.Height / 2)
        Me.Left = rec.Left + (rec.Width / 2 - Me.Width / 2)
        '==========================================================

        '====Checks if the user has permission to change the data or not
        Ds = User.GetUserPermissionInformations_ByID(My.Settings.UserId, CompID, cmbBranches.SelectedValue)
        ' Reads the first row of the logged-in user's permissions, so the query must return at
        ' least one row. A false ChangePermitions hides the permission tab.
        If Not CBool(Ds.Tables(0).Rows(0)("ChangePermitions")) Then
            HideTabPage(TabControl1.TabPages.Item("TabP_UserPermission"))
        End If

        ' Manual placement then overrides the centring above. Auto-repair mode keeps the centred X
        ' but moves the form to the top edge; otherwise the form goes to the screen's top-left
        ' corner.
        Me.StartPosition = FormStartPosition.Manual
        If bSysIsAutoRepair = True Then
            Me.Location = New Point(Me.Location.X, 0)
        Else
            Me.Location = New Point(0, 0)
        End If

        ' Item order matters: index 0 is the same-day text and index 1 the next-day text.
        ' fillDataInForm uses the stored EndShift number as this index.
        Me.cmbEndShift.Items.Clear()
        cmbEndShift.Items.Add(SharedFunction.ChangeMessages("InSameDay"))
        cmbEndShift.Items.Add(SharedFunction.ChangeMessages("InNextDay"))

        '' Disable All Controls in panels
        DisableControls()

        ' This box is masked unconditionally, unlike the group above that depends on
        ' CB_PasswordsShow.
        txtPwdChangeQty.PasswordChar = "*"
    End Sub

#End Region


#Region "User"
    Private Sub fillDataInForm()
        ' The Tag of the selected node is the user key. The query runs even for a root node,
        ' because Or evaluates both sides before the Level test decides.
        Dim ds As DataSet = User.GetUserPermissionInformations_ByID(TreeUser.SelectedNode.Tag, CompID, cmbBranches.SelectedValue)
        ' A root-level node (Level 0) or an empty result clears the form and locks the panels
        ' instead of loading.
        If (ds.Tables(0).Rows.Count = 0) Or (TreeUser.SelectedNode.Level = 0) Then
            ClearComponetns()

            '' Disable All Controls in Panels
            DisableControls()

        Else
            txtPrintInvoice.Text = ds.Tables(0).Rows(0).Item("PrintInvoice").ToString()

            ' The raw column value is converted to Boolean here. A DBNull is not mapped to False,
            ' unlike the IIf lines further down.
            CB_PrintInvoiceCh.Checked = ds.Tables(0).Rows(0).Item("AllowPrintInvoice")

            txtUserID.Text = ds.Tables(0).Rows(0).Item("Users_ID").ToString()
            txtUserName.Text = ds.Tables(0).Rows(0).Item("User_Login_Name").ToString()
            txtFullName.Text = ds.Tables(0).Rows(0).Item("User_Full_Name").ToString()
            oldName = txtUserName.Text
            ' The stored numbers, not their texts: Mono's SelectedValue finds only an equal value, where .NET converts the text.
            cmbUserType.SelectedValue = ds.Tables(0).Rows(0).Item("User_Group_No")
            cmbLang.SelectedValue = ds.Tables(0).Rows(0).Item("Language_ID")
            ' The stored EndShift text is converted to an Integer and used as an index: 0 selects
            ' the same-day item, 1 the next-day item. Any value outside 0–1, or a non-numeric
            ' value, makes the assignment throw.
            cmbEndShift.SelectedIndex = CType(ds.Tables(0).Rows(0).Item("EndShift").ToString(), Integer)
            tbPhoneNo.Text = ds.Tables(0).Rows(0).Item("Phone_No").ToString()
            ' Value takes the date text as .NET's Text does; Mono's Text takes only the picker's own format.
            txtHireDate.Value = ds.Tables(0).Rows(0).Item("Hired_Date").ToString()
            txtBirthDate.Value = ds.Tables(0).Rows(0).Item("User_Birthdate").ToString()

            tbEmail.Text = ds.Tables(0).Rows(0).Item("Email_Address").ToString()
            tbAddress.Text = ds.Tables(0).Rows(0).Item("Address").ToString()

            txtImgPath.Text = ds.Tables(0).Rows(0).Item("img_Path").ToString()
            ' A stored "1" is shown as it is; any other stored password passes through Decrypt
            ' first. The confirm box copies the result, so the two boxes match after loading.
            If ds.Tables(0).Rows(0).Item("User_Pw").ToString() <> "1" Then
                txtPassword.Text = Decrypt(ds.Tables(0).Rows(0).Item("User_Pw").ToString())
                txtConfirmPW.Text = txtPassword.Text
            Else
                txtPassword.Text = ds.Tables(0).Rows(0).Item("User_Pw").ToString()
                txtConfirmPW.Text = txtPassword.Text
            End If
            txtDeleteItemOfGrid.Text = ds.Tables(0).Rows(0).Item("DeleteItemOfGrid_Password").ToString()

            txtMaxDisCoun_Per.Text = ds.Tables(0).Rows(0).Item("MaxDiscoun_Per").ToString


            txtSamplePassword.Text = ds.Tables(0).Rows(0).Item("Sample_Password").ToString
            txtStaffMealPassword.Text = ds.Tables(0).Rows(0).Item("StaffMeals_Password").ToString
            txtReturnProductPassword.Text = ds.Tables(0).Rows(0).Item("ReturnProduct_Password").ToString
            txtOpenCashPassword.Text = ds.Tables(0).Rows(0).Item("OpenCash_Password").ToString
            txtWastedPassword.Text = ds.Tables(0).Rows(0).Item("Wasted_Password").ToString
            txtClearItems.Text = ds.Tables(0).Rows(0).Item("PasswordDeleteItems").ToString()


            txtReceiptVouchaers.Text = ds.Tables(0).Rows(0).Item("ReceiptVouchaers").ToString
            txtPWAddNewItem.Text = ds.Tables(0).Rows(0).Item("PWAddNewItem").ToString
            txtChangePrice.Text = ds.Tables(0).Rows(0).Item("ChangePrice").ToString
            txtExitFromSalesScreen.Text = ds.Tables(0).Rows(0).Item("ExitFromSalesScreen").ToString
            txtPrintProforma.Text = ds.Tables(0).Rows(0).Item("PrintProforma").ToString

            ' IIf evaluates both branches, but only returns the column when it is not DBNull; a
            ' missing flag shows as unchecked. The following IIf lines follow the same rule.
            CB_AllowOpenCash.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowOpenCash")), False, ds.Tables(0).Rows(0).Item("AllowOpenCash"))

            CB_AllowWasted.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowWastedOperation")), False, ds.Tables(0).Rows(0).Item("AllowWastedOperation"))
            CB_AllowStaffMeal.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowStaffOperation")), False, ds.Tables(0).Rows(0).Item("AllowStaffOperation"))
            CB_AllowSample.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowSampleOperation")), False, ds.Tables(0).Rows(0).Item("AllowSampleOperation"))
            CB_AllowMaxDisCounPer.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowDiscounOperation")), False, ds.Tables(0).Rows(0).Item("AllowDiscounOperation"))
            CB_AllowReturnOperation.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowReturnProductOperation")), False, ds.Tables(0).Rows(0).Item("AllowReturnProductOperation"))
            CB_AllowEditOperation.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowPremissionsEdit")), False, ds.Tables(0).Rows(0).Item("AllowPremissionsEdit"))
            CB_AllowDeleteOperation.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowPremissionDelete")), False, ds.Tables(0).Rows(0).Item("AllowPremissionDelete"))
            CB_AllowAddOperation.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowPremissionAdd")), False, ds.Tables(0).Rows(0).Item("AllowPremissionAdd"))
            CB_AllowReceiptVouchaers.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowReceiptVouchaers")), False, ds.Tables(0).Rows(0).Item("AllowReceiptVouchaers"))
            CB_AllowAddNewItem.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowAddNewItem")), False, ds.Tables(0).Rows(0).Item("AllowAddNewItem"))
            CB_ManufacturingQty.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowManufacturingQty")), False, ds.Tables(0).Rows(0).Item("AllowManufacturingQty"))

            CB_ChangeTotal.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("ChangeTotal")), False, ds.Tables(0).Rows(0).Item("ChangeTotal"))
            CB_PrintGiftVoucher.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("PrintGiftVoucher")), False, ds.Tables(0).Rows(0).Item("PrintGiftVoucher"))
            CB_AddIssues.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AddIssues")), False, ds.Tables(0).Rows(0).Item("AddIssues"))
            CB_AddPurchases.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AddPurchases")), False, ds.Tables(0).Rows(0).Item("AddPurchases"))
            CB_AddReceipts.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AddReceipts")), False, ds.Tables(0).Rows(0).Item("AddReceipts"))
            CB_AddReturnPurchases.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AddReturnPurchases")), False, ds.Tables(0).Rows(0).Item("AddReturnPurchases"))
            CB_AddTransfer.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AddTransfer")), False, ds.Tables(0).Rows(0).Item("AddTransfer"))
            CB_AllowPrintBarcode.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("PrintBarcode")), False, ds.Tables(0).Rows(0).Item("PrintBarcode"))
            CB_AllowPrintProforma.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowPrintProforma")), False, ds.Tables(0).Rows(0).Item("AllowPrintProforma"))
            CB_AllowChangPrice.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowChangePrice")), False, ds.Tables(0).Rows(0).Item("AllowChangePrice"))
            CB_CreditLimit.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowEDitPriceCustomer")), False, ds.Tables(0).Rows(0).Item("AllowEDitPriceCustomer"))
            ' These flags use CBool with no DBNull guard, so each of these columns must hold a
            ' value.
            CB_AllowChangeSalePrice.Checked = CBool(ds.Tables(0).Rows(0).Item("AllowChangeSalePrice"))
            CB_GetBackup.Checked = CBool(ds.Tables(0).Rows(0).Item("GetBackup"))
            CB_SalesReports.Checked = CBool(ds.Tables(0).Rows(0).Item("OperSalesReport"))
            CB_ChangePermitions.Checked = CBool(ds.Tables(0).Rows(0).Item("ChangePermitions"))

            txtChangeSalePrice.Text = ds.Tables(0).Rows(0).Item("PasswordChangeSalePrice").ToString

            CB_AllowGift.Checked = CBool(ds.Tables(0).Rows(0).Item("Gifts"))
            txt_Gift.Text = ds.Tables(0).Rows(0).Item("Gifts_Valus").ToString

            CB_ReceivablesSales.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("ReceivablesSales")), False, ds.Tables(0).Rows(0).Item("ReceivablesSales"))
            CB_ShowStoreSale.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("ShowStoreSale")), False, ds.Tables(0).Rows(0).Item("ShowStoreSale"))
            CB_ShowProducts.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("ShowProducts")), False, ds.Tables(0).Rows(0).Item("ShowProducts"))
            CB_TaxFree.Checked = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("AllowTaxFree")), False, ds.Tables(0).Rows(0).Item("AllowTaxFree"))
            ' Only a status of 1 marks the user available; every other value selects the
            ' not-available button.
            If ds.Tables(0).Rows(0).Item("User_Status") = 1 Then
                RB_Available.Checked = True
            Else
                RB_NotAvailable.Checked = True
            End If

            ' The picture path joins the parent folder, Images\Users and the stored file name.
            ' Example: working directory C:\App\bin with stored name a.jpg gives
            ' C:\App\Images\Users\a.jpg.
            UserImage.ImageLocation = mypath.FullName & "\Images\Users\" & txtImgPath.Text
            UserImage.SizeMode = PictureBoxSizeMode.StretchImage

            txtUserName.Focus()
            If txtUserID.Text = ds.Tables(0).Rows(0).Item("Users_ID").ToString() Then
                btn_StripDelete.Enabled = False
            Else
                btn_StripDelete.Enabled = True

            End If

            ' Both colour boxes show the stored colour as its raw number; the swatch colours are
            ' set below.
            txt_BackgrondHold.Text = ds.Tables(0).Rows(0).Item("CaptenBackgroundHoldColor").ToString
            txt_CaptnNameColor.Text = ds.Tables(0).Rows(0).Item("CaptenNameHoldColor").ToString

            ' A missing colour falls back to &HFFFFFFFF, opaque white as ARGB. Otherwise Val
            ' parses the stored text as a number and FromArgb uses it as a packed ARGB value.
            ' Example: -16777216 gives opaque black.
            If IsDBNull(ds.Tables(0).Rows(0)("CaptenBackgroundHoldColor")) Then
                txt_BackgrondHold.BackColor = System.Drawing.Color.FromArgb(CType(&HFFFFFFFFI, Integer))
            Else
                txt_BackgrondHold.BackColor = System.Drawing.Color.FromArgb(Val(ds.Tables(0).Rows(0)("CaptenBackgroundHoldColor")))
            End If

            ' Uses the same white fallback and ARGB parsing for the name colour swatch.
            If IsDBNull(ds.Tables(0).Rows(0)("CaptenNameHoldColor")) Then
                txt_CaptnNameColor.BackColor = System.Drawing.Color.FromArgb(CType(&HFFFFFFFFI, Integer))
            Else
                txt_CaptnNameColor.BackColor = System.Drawing.Color.FromArgb(Val(ds.Tables(0).Rows(0)("CaptenNameHoldColor")))
            End If

            ' These last fields are copied as plain text with no null handling beyond ToString.
            txtPWDBtnSplit.Text = ds.Tables(0).Rows(0).Item("PWDBtnSplit").ToString
            txtPwdChangeQty.Text = ds.Tables(0).Rows(0).Item("PwdChangeQty").ToString
            txtNoinvoicePrinted.Text = ds.Tables(0).Rows(0).Item("NoRePrintInvoices").ToString
        End If
    End Sub


#End Region
End Class
