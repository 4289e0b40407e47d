' Customer maintenance form: load-time setup plus the new, update, save and delete command
' handlers. On Load it reads shared company and point data, fills the branch, city, country,
' price, group, status, tax and payment combos, resets to a blank new customer through
' btnNew_Click, then applies values the caller set beforehand (CardReader, sPointCard, EditCust,
' AccountID) and entries from arrSetting. Opr holds the mode: 1 from btnNew_Click for adding, 2
' from btnUpdate_Click or an EditCust load, and btnSave_Click branches on it. Public properties
' carry data in before the form opens and back out after a save (CustomerIDReturn, SPhone,
' sPointCard, PriceTyp, isDoneAndSave). Call-center status comes from looking up the POS number
' stored in pos.txt in the current directory.
Imports System.Data.SqlClient
Imports POSDataAccess.SharedModule
Imports POSBuissnes
Imports System.Linq
Imports System.Net.Http
Imports System.Web
Imports WebEye.Controls.WinForms.WebCameraControl
Imports System.IO
Imports POSDataAccess

Partial Public Class frm_Customer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load disables btn_CustGivePoint unless User.IsUserManager returns exactly 1 for the current
    ''' user.
    ''' </summary>
    Public WithEvents btn_CustGivePoint As System.Windows.Forms.Button
    Public WithEvents btn_HistoryPoints As System.Windows.Forms.Button

    ''' <summary>
    ''' Set by the caller before Load, which copies it into the phone box; a save overwrites it with
    ''' the point card text so the caller can read the card back.
    ''' </summary>
    Public Property sPointCard As String = ""
    Public Property ExpirationCard As String = ""
    Public Property CVV2 As String = ""
    Public Property SPhone As String = ""
    Public Property State As String = ""
    Public Property City As String = ""
    Public Property ZIPCode As String = ""
    Public Property country As String = ""
    Public Property Email As String = ""
    Public Property AccountID As String = ""
    Public Property Cust_CarNo As String = ""
    ''' <summary>
    ''' Filled from the car registration dialog that a successful save opens when setting 195 is on.
    ''' </summary>
    Public Property CarOdemeter As Double = 0
    ''' <summary>
    ''' Taken on save from the call-center branch combo, not from cmbBranches.
    ''' </summary>
    Public Property BranchNo As Integer = 0

#Region "Add User Control"

    ''' <summary>
    ''' The two flags are only stored here; GetCustomerGroup uses them to force a fixed group, and
    ''' _CustEBt is passed to GetMaxCustID when a new customer number is made.
    ''' </summary>
    Public Sub New(Optional CustEBt As Boolean = False, Optional CAllCenter As Boolean = False)
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _CustEBt = CustEBt
        _CAllCenter = CAllCenter
    End Sub
    Dim _CustEBt As Boolean = False
    Dim _CAllCenter As Boolean = False
    ''' <summary>
    ''' Picks the display column by interface language; setting SelectedIndex to 0 needs at least
    ''' one price type row, or the combo throws.
    ''' </summary>
    Private Sub FillTypePrice()
        Dim dt As DataTable = Rest.GetPriceType(False)
        If InterfaceLanguage = InterfaceArabic Then
            Me.cmbTypePrice.DisplayMember = "PriceDecAr"
        Else
            Me.cmbTypePrice.DisplayMember = "PriceDecEn"
        End If

        Me.cmbTypePrice.ValueMember = "Price_ID"
        Me.cmbTypePrice.DataSource = dt
        Me.cmbTypePrice.SelectedIndex = 0

    End Sub
#End Region

    Private Sub frmCustomer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub
    ''' <summary>
    ''' Card number passed in by the caller; Load copies it into the point card box, and an empty
    ''' value is one condition for the setting 195 reset.
    ''' </summary>
    Public Property CardReader As String = ""
    ''' <summary>
    ''' Queries by cmbBranches.SelectedValue, so it must run after fillBranches in Load; display and
    ''' value members are set before binding.
    ''' </summary>
    Private Sub FillCity()
        Dim dt As New DataTable()
        If InterfaceLanguage = InterfaceArabic Then
            Cmd_City.DisplayMember = "ArName"
        Else
            Cmd_City.DisplayMember = "EnName"
        End If

        Cmd_City.ValueMember = "ID"
        dt = Customer.SelectCity(CompID, cmbBranches.SelectedValue)
        Cmd_City.DataSource = dt
    End Sub
    ''' <summary>
    ''' With no rows the combo is left unbound; country names always use the English column.
    ''' </summary>
    Private Sub FillCountry()
        Dim dt As DataTable = Customer.countries(CompID, cmbBranches.SelectedValue)
        If dt.Rows.Count = 0 Then
            Exit Sub
        Else
            cmbCountry.DisplayMember = "Country_Ename"
            cmbCountry.ValueMember = "Country_ID"
            cmbCountry.DataSource = dt
        End If
    End Sub
    ''' <summary>
    ''' The label shows the first region's DeliveryValue with three decimals, e.g. 1.5 becomes
    ''' "1.500"; with no regions the label is hidden and its text becomes "0".
    ''' </summary>
    Private Sub FillRegion(ByVal CityID)
        Dim dt As New DataTable()
        If InterfaceLanguage = InterfaceArabic Then
            Cmd_Region.DisplayMember = "ArName"
        Else
            Cmd_Region.DisplayMember = "EnName"
        End If

        Cmd_Region.ValueMember = "ID"
        dt = Customer.SelectRegion(CityID, CompID, cmbBranches.SelectedValue)

        Cmd_Region.DataSource = dt
        If dt.Rows.Count > 0 Then
            lbl_ZDeliveryValue.Text = CDbl(dt.Rows(0)("DeliveryValue")).ToString("0.000")
            lbl_ZDeliveryValue.Visible = True
        Else
            lbl_ZDeliveryValue.Text = 0.0
            lbl_ZDeliveryValue.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Reads the first line of pos.txt as the POS number and looks it up for the company and local
    ''' branch; a DBNull CallCenter value or any exception in the lookup, including an empty result,
    ''' gives 0, which becomes False. The file is opened outside the Try, so a missing pos.txt
    ''' raises to the caller.
    ''' </summary>
    Private Function GetPointInfo() As Boolean

        Dim Pos_No As String = ""
        Dim objRead As New System.IO.StreamReader(System.IO.Directory.GetCurrentDirectory() + "\pos.txt")
        Pos_No = objRead.ReadLine()
        objRead.Close()
        Try
            Dim dt As DataTable = PointOfSales.SelectPoints_InformationsInformations_ByID(Pos_No, CompID, LocalBranchNo)
            If IsDBNull(dt.Rows(0)("CallCenter")) Then
                CallCenter = 0
            Else
                CallCenter = dt.Rows(0)("CallCenter")
            End If
        Catch ex As Exception
            CallCenter = 0
        End Try
        Return CallCenter
    End Function
    ''' <summary>
    ''' Same lookup as GetPointInfo; Load calls it twice, so the file and database are read each
    ''' time.
    ''' </summary>
    Private Function IsCallCenter() As Boolean

        Dim Pos_No As String = ""

        Dim objRead As New System.IO.StreamReader(System.IO.Directory.GetCurrentDirectory() + "\pos.txt")

        Pos_No = objRead.ReadLine()
        objRead.Close()
        Try
            Dim dt As DataTable = PointOfSales.SelectPoints_InformationsInformations_ByID(Pos_No, CompID, LocalBranchNo)
            If IsDBNull(dt.Rows(0)("CallCenter")) Then
                CallCenter = 0
            Else
                CallCenter = dt.Rows(0)("CallCenter")
            End If
        Catch ex As Exception
            CallCenter = 0
        End Try
        Return CallCenter
    End Function
    Dim oShared As New POSBuissnes.A_SharedClass
    Private Sub frmCustomer_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' cmbBranches is filled and locked before anything else because FillCity, FillCountry,
        ' Load_TreeCustomer and GetMaxCustID all query by its SelectedValue.
        stPoint = oShared.Get_PointInfo()
        stCompInfo = oShared.Get_CompanyInfo()
        fillBranches(cmbBranches, CompID, LocalBranchNo, lbl_BranchD)
        cmbBranches.Enabled = False
        If IsCallCenter() = True Then
            ' In call-center mode the shared branch connection values are replaced with this
            ' form's _IPAdress, _DbName and _Pass before any other query runs.
            POSDataAccess.SharedModule.BranchIPAddress = _IPAdress
            POSDataAccess.SharedModule.BranchDBName = _DbName
            POSDataAccess.SharedModule.BranchPass = _Pass


        End If

        FillCity()
        FillCountry()

        SharedFunction.ChangeToolStripLanguage(ToolStrip2)
        ' Settings read here by index: 261 decides whether a new point card copies the phone
        ' number, 230 holds the API key, 195 drives the car number flow.
        arrSetting = programsettings.GetAllSettings(1, CompID, LocalBranchNo)
        AutoPointCust = arrSetting(261).ToString
        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(Me.DataGridGift)
        SharedFunction.ChangeLanguageGrid(Me.DGvCust_Gift)
        FillCustomerGroupsCombos(cmbCustGrp)
        FillTypePrice()
        FillCustomerGroupStatusCombos(cmbCustStatus)
        FillTaxCombos(cmbTaxType)

        FillPaymentTypeCombos(cmbPayType)

        '--fill branches
        FillBranchesCallCenter()

        ' Resets to add mode with the next customer number before the incoming values are applied
        ' below, so the reset does not wipe them.
        Me.btnNew_Click(sender, e)
        cmbTaxType.Enabled = Not CloseWhenSave
        Me.CB_CustClientIdentifier.Checked = False
        Me.Cmb_D_Customer.Enabled = False
        Me.Btn_TreeSetting.Enabled = False
        Me.txt_D_No.Text = 0
        Me.Dp_register.Value = Date.Now
        Me.Dp_register.Value = Date.Now
        ' btnNew_Click may have put a random card here already; this overwrites it with
        ' CardReader, so the card box is empty whenever no card was passed in.
        tbPointCardAsVisaNumber.Text = CardReader
        txtCustPhone.Text = sPointCard
        If txtCustPhone.Text = "" Then
            txtCustPhone.Focus()
        Else
            txtCustName.Focus()
            If ActiveSalesPoints = True Then
                If tbPointCardAsVisaNumber.Text = "" And AutoPointCust = False Then
                    ' With points active and no card, a random card with bounds 10000 and 999988
                    ' is used, or the phone number when AutoPointCust is set; e.g. sPointCard
                    ' "50123456" with AutoPointCust True gives card "50123456".
                    intDiceRoll = GetRandomNumber(10000, 999988)
                    tbPointCardAsVisaNumber.Text = intDiceRoll
                ElseIf tbPointCardAsVisaNumber.Text = "" And AutoPointCust = True Then
                    tbPointCardAsVisaNumber.Text = txtCustPhone.Text
                End If

            End If
        End If

        If ActiveSalesPoints = True Then
            lblPointValue.Visible = True
            lblValueInCurrence.Visible = True
            lbl_PointCount1.Visible = True
            lbl_PointBalance.Visible = True
            GetCustomerPoint()
        Else
            lblPointValue.Visible = False
            lblValueInCurrence.Visible = False
            lbl_PointCount1.Visible = False
            lbl_PointBalance.Visible = False

        End If
        If txtCustPhone.Text = "" Then
            txtCustPhone.Focus()
        Else
            txtCustName.Focus()
        End If
        ' Selecting a node also repaints the form, which puts focus back in the phone or name box.
        AddHandler Me.TreeCustomer.AfterSelect, AddressOf Me.Refresh

        GetDValue()
        If EditCust <> "" Then
            ' EditCust is a phone number; the customer number comes from column 0 of the first
            ' matching row, and Opr 2 makes a later save update instead of insert.
            Dim ds As DataSet = Customer.GetCustomerInformations_ByPhone(EditCust, CompID, cmbBranches.SelectedValue)
            If ds.Tables(0).Rows.Count > 0 Then
                txtCustNo.Text = ds.Tables(0).Rows(0)(0).ToString
            End If
            Opr = 2
            Load_TreeCustomer()
            SPhone = txtCustPhone.Text
        End If


        ' An account passed in also brings its card expiry into the form.
        If AccountID <> "" Then
            Txt_Expiry.Text = ExpirationCard

        End If

        If txtCustPhone.Text <> "" Then
            btn_StripSave.Enabled = True
        End If
        APIKey = arrSetting(230)

        ' The customer API is used only when setting 230 holds a key.
        If APIKey <> "" Then
            GetCustomerAPi()
        End If
        If IsCallCenter() Then
            ' Call-center mode always starts with no point card; sPointCard becomes the string
            ' "0".
            tbPointCardAsVisaNumber.Text = ""
            sPointCard = 0
        Else
            ' For a new customer with no card passed in, setting 195 clears the form again and puts
            ' the car number into the phone box. The same setting opens car registration after a save.
            If arrSetting(195) AndAlso Opr <> 2 AndAlso CardReader = "" AndAlso sPointCard = "" Then
                btnNew_Click(sender, e)
                txtCustPhone.Text = Cust_CarNo

            End If
        End If


        ' Only a manager result of exactly 1 keeps the give-point button enabled; any other value
        ' disables it.
        CardSetting = MassIntegration.FillCardSetting()
        Dim _IsManager As Integer = 0
        _IsManager = User.IsUserManager(UserName, CompID, LocalBranchNo)
        If _IsManager <> 1 Then
            btn_CustGivePoint.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' A numeric sPointCard whose trimmed length is under 6 or over 14 goes to the point card box,
    ''' e.g. "12345"; other numeric values go to the phone box, e.g. "0501234567". Non-numeric text
    ''' fills neither box, and the untrimmed text is what gets copied.
    ''' </summary>
    Private Sub FillPointCard()
        If (Trim(sPointCard).Length < 6 Or Trim(sPointCard).Length > 14) And IsNumeric(Trim(sPointCard)) Then
            tbPointCardAsVisaNumber.Text = sPointCard

        ElseIf (Trim(sPointCard).Length >= 6 Or Trim(sPointCard).Length <= 14) And IsNumeric(Trim(sPointCard)) Then

            txtCustPhone.Text = sPointCard

        End If

    End Sub
    ''' <summary>
    ''' Branch connection list built by CreateTable: number, name, server address, database name,
    ''' password and a connected flag.
    ''' </summary>
    Dim dtAllstore As New DataTable
    Private Sub CreateTable()

        dtAllstore = New DataTable
        dtAllstore.Columns.Add("BranchNo", GetType(Integer))
        dtAllstore.Columns.Add("BranchName", GetType(String))
        dtAllstore.Columns.Add("IPAdress", GetType(String))
        dtAllstore.Columns.Add("DBName", GetType(String))
        dtAllstore.Columns.Add("Pass", GetType(String))
        dtAllstore.Columns.Add("IsConnected", GetType(Boolean))


    End Sub
    ''' <summary>
    ''' Lists every branch of the company with the Arabic name whatever the interface language;
    ''' btnSave_Click reads BranchNo from this combo.
    ''' </summary>
    Private Sub FillBranchesCallCenter()
        dtstore1 = Branchs.GetAll_BranchsInformations(CompID)
        cmbBranchCallCenter.DataSource = dtstore1
        cmbBranchCallCenter.DisplayMember = "BranchNameAr" 'arabicname
        cmbBranchCallCenter.ValueMember = "BranchNo" 'dataColumn

    End Sub

#Region "Treview"


    ''' <summary>
    ''' Builds two levels: group nodes (text from column 1, Tag from column 0) coloured red, each
    ''' holding its customers (text from column 3, Tag from column 0 as customer ID). Nodes are
    ''' cleared first so a reload does not duplicate them; any exception shows the "NewCustomer"
    ''' message and leaves whatever nodes were already added.
    ''' </summary>
    Private Sub Load_TreeCustomer()
        Try

            TreeCustomer.Nodes.Clear()
            Dim dsGroup As DataSet = CustomerGroup.GetAll_CustomerGroupInformations(CompID, Me.cmbBranches.SelectedValue)

            For i As Integer = 0 To dsGroup.Tables(0).Rows.Count - 1
                Dim aNode0 As New System.Windows.Forms.TreeNode(dsGroup.Tables(0).Rows(i).Item(1).ToString)
                aNode0.Tag = dsGroup.Tables(0).Rows(i).Item(0).ToString

                Dim dsitems As DataSet = Customer.GetCustomer_ByGroupID(dsGroup.Tables(0).Rows(i).Item(0).ToString, CompID, Me.cmbBranches.SelectedValue)
                For j As Integer = 0 To dsitems.Tables(0).Rows.Count - 1
                    Dim aNode As New System.Windows.Forms.TreeNode(dsitems.Tables(0).Rows(j).Item(3).ToString)
                    aNode.Tag = dsitems.Tables(0).Rows(j).Item(0).ToString
                    aNode0.Nodes.Add(aNode)
                Next
                TreeCustomer.Nodes.Add(aNode0)
                aNode0.ForeColor = Color.Red
            Next

        Catch ex As Exception
            Dim frmNew As New frm_Msg(SharedFunction.ChangeMessages("NewCustomer"), False, 0)

            frmNew.ShowDialog()
            frmNew.Dispose()

        End Try

    End Sub
    ''' <summary>
    ''' One-shot switch: when set, the next AfterSelect clears it and returns without loading a
    ''' customer.
    ''' </summary>
    Public Property IsActive As Boolean = False

    ''' <summary>
    ''' EditCust is checked first, so the first selection after an edit-load only clears EditCust
    ''' and keeps the loaded customer. Tag holds a numeric string, compared and passed to the lookup
    ''' by late-bound conversion. A group node with no incoming card clears the form and selects
    ''' that group in cmbCustGrp; otherwise the customer number is filled and update and delete are
    ''' enabled when the ID exists.
    ''' </summary>
    Private Sub TreeCustomer_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCustomer.AfterSelect
        Txt_Search.Text = ""
        If EditCust <> "" Then
            EditCust = ""
            DisableButtons()
            btn_StripDelete.Enabled = True
            Exit Sub
        End If

        If IsActive Then
            IsActive = False
            Exit Sub
        End If
        If TreeCustomer.SelectedNode.Tag >= 1 Then

            DisableControls()
        End If

        Dim ds As DataSet = Customer.GetCustomerInformations_ByID(TreeCustomer.SelectedNode.Tag, CompID, Me.cmbBranches.SelectedValue)

        If TreeCustomer.SelectedNode.Level = 0 And sPointCard = "" Then
            txtCustNo.Clear()
            ClearComponetns()
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
            cmbCustGrp.SelectedValue = Val(TreeCustomer.SelectedNode.Tag)
        Else
            If ds.Tables(0).Rows.Count = 0 Then
                If sPointCard = "" Then
                    ClearComponetns()
                    DisableControls()
                End If
                EnableControls()
            ElseIf ds.Tables(0).Rows.Count <> 0 Then
                txtCustNo.Text = ds.Tables(0).Rows(0)(0).ToString
                btn_StripUpdate.Enabled = True
                btn_StripDelete.Enabled = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' The next number is the stored maximum plus one, e.g. "57" gives "58"; an empty or
    ''' non-numeric maximum gives "1" because Val returns 0. Status and payment type reset to their
    ''' first entries.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Opr = 1
        EnableControls()
        txtCustNo.Clear()
        ClearComponetns()

        txtCustNo.Enabled = True

        txtDiscount.Text = 0
        txtMax.Text = 0

        cmbCustStatus.SelectedIndex = 0
        cmbPayType.SelectedIndex = 0


        Dim maxCust As String = Val(Customer.GetMaxCustID(CompID, Me.cmbBranches.SelectedValue, _CustEBt)) + 1
        txtCustNo.Text = maxCust
        txtCustNo.SelectAll()
        txtCustPhone.Focus()

        If ActiveSalesPoints = True Then
            intDiceRoll = GetRandomNumber(10000, 999988)
            tbPointCardAsVisaNumber.Text = intDiceRoll
        End If

    End Sub
    ''' <summary>
    ''' The customer number is locked because it identifies the record being updated; delete stays
    ''' off while editing.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Opr = 2
        EnableControls()

        txtCustNo.Enabled = False
        btn_StripDelete.Enabled = False
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click

        DeleteRecord()

    End Sub

#End Region

#Region "CheckValidation"
    ''' <summary>
    ''' Values the caller reads back after the form closes.
    ''' </summary>
    Public Property CustomerIDReturn As String
    ''' <summary>
    ''' When True the form closes after a successful add, and Load also locks the tax type combo.
    ''' </summary>
    Public Property CloseWhenSave As Boolean = False
    Public Property isDoneAndSave As Boolean = False
    Public Property CustAddress As String
#End Region
    Public Property PriceTyp As Integer = 1
    ''' <summary>
    ''' Checked after AddNewRecord; 0 counts as a successful add for closing the form and opening
    ''' car registration.
    ''' </summary>
    Dim Result As Integer = 0
    ''' <summary>
    ''' Validation returns True when input is invalid, so nothing is saved then. Shared fields are
    ''' copied into the properties before the add or update branch.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        Dim IsValidationInfo As Boolean = Validation()
        If IsValidationInfo = True Then
            Exit Sub
        End If
        BranchNo = cmbBranchCallCenter.SelectedValue
        ExpirationCard = Txt_Expiry.Text
        CancelSave = False
        City = Cmd_City.Text
        State = Cmd_City.Text
        Email = txtCustEMail.Text
        country = cmbCountry.Text
        ZIPCode = Cmd_ZIPCODE.Text

        If Opr = 1 Then
            CustAddress = txtCustAddress.Text
            Me.SPhone = txtCustPhone.Text
            Me.CustomerIDReturn = txtCustNo.Text
            PriceTyp = cmbTypePrice.SelectedValue
            sPointCard = tbPointCardAsVisaNumber.Text
            ' The API save runs before the local insert when an API key is set.
            If APIKey <> "" Then
                SaveApi()
            End If


            AddNewRecord()
            ' After a successful add the form closes and reports success; with setting 195 on it
            ' then opens car registration for the new customer, passing any car number in and
            ' reading the car number and odometer back. Any exception in that step is ignored.
            If CloseWhenSave = True Then

                If Result = 0 Then
                    isDoneAndSave = True
                    Me.Close()
                Else
                    isDoneAndSave = False
                End If
                Try
                    If arrSetting(195) = True AndAlso Result = 0 Then
                        Me.Dispose()
                        Dim _sour As New frmCustomerCars()
                        _sour.Cust_Id = CustomerIDReturn
                        If Cust_CarNo <> Nothing Then
                            _sour.Cust_CarNo = Cust_CarNo
                            _sour.tbCarOdometer.Focus()
                        End If

                        _sour.ShowDialog()
                        Cust_CarNo = _sour.Cust_CarNo
                        CarOdemeter = _sour.CarOdmeter
                        _sour.Dispose()


                    End If
                Catch ex As Exception

                End Try
            End If
        ElseIf Opr = 2 Then

            ' Updating needs an activated installation; if not activated the payment dialog opens,
            ' and an activation type of -1 there cancels the update.
            If Not POSBuissnes.Security.ActivateOrNot() Then
                Dim frm As New frm_Payment(-1)

                frm.ShowDialog()

                If Not frm.V_ActvationType = -1 Then

                    ActvateMass(frm.V_ActvationType)
                Else
                    Exit Sub
                End If
            End If

            CustAddress = txtCustAddress.Text
            CustomerIDReturn = txtCustNo.Text
            Me.SPhone = txtCustPhone.Text
            CustomerIDReturn = txtCustNo.Text

            PriceTyp = cmbTypePrice.SelectedValue
            sPointCard = tbPointCardAsVisaNumber.Text
            UpdateRecord()
        End If

    End Sub
    ''' <summary>
    ''' A CustEBt form always uses group 10001 and a call-center form group 1001, with CustEBt
    ''' winning if both are set; otherwise the group combo's value is used.
    ''' </summary>
    Private Function GetCustomerGroup() As Integer

        Dim cStatus As Integer = 0
        If _CustEBt Then
            cStatus = 10001
        ElseIf _CAllCenter Then
            cStatus = 1001
        Else
            cStatus = cmbCustGrp.SelectedValue
        End If


        Return cStatus
    End Function

End Class
