' The form's load handler prepares in-memory tables for serial numbers, fills the tax, supplier,
' pay-type, store, branch and transaction-type combos, applies stored colours and cashier
' permissions, and proposes the next purchase number. The order of steps matters: PointNumber must
' be set before fillFromColors, because that method reads settings for that point, and several
' steps read only the first row of dtCashier or of the supplier list. DynamicButtonGroup_Click
' handles a click on a group button. It highlights that button, keeps the earlier look of the last
' highlighted group in three fields so it can restore it on the next click, and then builds and
' shows the item panel. DynamicButtonItems_Click passes an item button's name suffix to the
' barcode box and simulates Enter.
#Region "Import"
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.IO
Imports System.ServiceProcess
Imports System.Drawing.Drawing2D
Imports WMPLib
Imports Microsoft.Web.WebView2.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports Newtonsoft.Json
Imports QuariLia
Imports TaxApiProject
Imports TaxApiProject.Models
Imports QuariLia.sdap_posting_service
Imports POSBuissnes
Imports ValroNex
Imports POSBuissnes.Invoice
Imports POSBuissnes.banks_account
#End Region
Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps after the main Try block still run when it fails: the cashier flag, the button images
    ''' and hiding btn_Show. A failure inside the block, though, leaves later combos unbound and no
    ''' purchase number proposed.
    ''' </summary>
    Private Sub frmFrontOffice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ChangeLanguageGrid(GV_InformationOFOrders)
        ' These setup lines sit outside any Try. Adding "Table1" a second time would throw
        ' DuplicateNameException, so this code relies on the load running only once per form
        ' instance.
        dsInformastionserial2.Tables.Add("Table1")
        dsInformastionserial2.Tables(0).Columns.Add("SerialNumberID")
        dsInformastionserial2.Tables(0).Columns.Add("ProdactID")
        dsInformastionserial2.Tables(0).Columns.Add("Tran")
        serialArrFinal.Columns.Add("Prodect")
        serialArrFinal.Columns.Add("SerialNumber")

        Dim dTable As DataTable
        Dim dtTaxesItems As DataTable
        ' Any exception in this block skips every later step in it, including the invoice number
        ' proposal, and is shown to the user.
        Try
            ' The order in which the items are added is fixed: index 0 is taxable and index 1 is
            ' not taxable. The IIf further down picks the index on that assumption.
            With cmbInvoiceTax
                .Items.Add(ChangeMessages("TaxableInvoice"))
                .Items.Add(ChangeMessages("NotTaxableInvoice"))

                .SelectedIndex = 0
            End With
            ' Column 10 of company 1's row is read by position, not by name. If no row comes back,
            ' CompanyIncludeTax keeps its previous value.
            ds = Company.GetCompanyInformations_ByID(1)
            If ds.Tables(0).Rows.Count > 0 Then
                CompanyIncludeTax = ds.Tables(0).Rows(0).Item(10).ToString()
            End If

            ' Only the first point of sale for this branch and company is used. An empty table
            ' throws here, which skips everything else in the block.
            dTable = Expense.SelectAll_PointSales(LocalBranchNo, CompID)
            PointNumber = dTable.Rows(0).Item("Point_ID").ToString()

            fillFromColors()

            ' The grid is bound directly to the first table of dtsAllTable, so any writes to that
            ' table's rows appear in the grid.
            GV_InformationOFOrders.DataSource = dtsAllTable.Tables(0)

            CreateGroupAndAddToPanel()

            dtInformation = New DataTable
            oHold_Table = New Hold_Table
            ' The supplier list is queried three separate times (here, for DebtRoof, and for
            ' Sup_UnderTax). The defaults come from whatever supplier is in its first row.
            cmbSuppliersNames.DataSource = Supplier.GetAll_SupplierInformations(0).Tables(0)
            cmbSuppliersNames.DisplayMember = "Sup_Name"
            cmbSuppliersNames.ValueMember = "Sup_ID"
            Fill_CmbPayType()

            ' Val turns the DebtRoof text into a number. For example, "500" gives 500, which is
            ' greater than 0, so the first pay type is selected. A value of "0", empty text or
            ' non-numeric text gives 0, so the second pay type is selected.
            If Val(Supplier.GetAll_SupplierInformations(0).Tables(0).Rows(0).Item("DebtRoof").ToString()) > 0 Then
                cmbPayType.SelectedIndex = 0
            Else
                cmbPayType.SelectedIndex = 1
            End If


            ' IIf converts the Sup_UnderTax text to Boolean. "True" selects index 0 (taxable) and
            ' "False" selects index 1. Text that cannot convert throws into the Catch.
            cmbInvoiceTax.SelectedIndex = IIf(Supplier.GetAll_SupplierInformations(0).Tables(0).Rows(0).Item("Sup_UnderTax").ToString(), 0, 1)
            ' For a taxable supplier the cost-without-tax box stays visible and can be changed.
            ' Otherwise it is forced to checked and hidden.
            If cmbInvoiceTax.SelectedIndex = 0 Then
                CB_CostWithOutTax.Visible = True
                Dim G As Integer = 0
                While G < dtsAllTable.Tables(0).Rows.Count()
                    dtsAllTable.Tables(0).Rows(G).Item("P_Cost") = dtsAllTable.Tables(0).Rows(G).Item("P_Cost")
                    dtsAllTable.Tables(0).Rows(G).Item("SalePrice") = dtsAllTable.Tables(0).Rows(G).Item("SalePrice")
                    dtsAllTable.Tables(0).Rows(G).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(G).Item("TotalPrice")
                    dtsAllTable.Tables(0).Rows(G).Item("UnitPriceWithTDS") = dtsAllTable.Tables(0).Rows(G).Item("UnitPriceWithTDS")
                    G = G + 1
                End While
            Else
                CB_CostWithOutTax.Checked = True
                CB_CostWithOutTax.Visible = False
                Dim G As Integer = 0
                While G < dtsAllTable.Tables(0).Rows.Count()
                    dtsAllTable.Tables(0).Rows(G).Item("P_Cost") = dtsAllTable.Tables(0).Rows(G).Item("P_Cost")
                    dtsAllTable.Tables(0).Rows(G).Item("SalePrice") = dtsAllTable.Tables(0).Rows(G).Item("SalePrice")
                    dtsAllTable.Tables(0).Rows(G).Item("TotalPrice") = dtsAllTable.Tables(0).Rows(G).Item("TotalPrice")
                    dtsAllTable.Tables(0).Rows(G).Item("UnitPriceWithTDS") = dtsAllTable.Tables(0).Rows(G).Item("UnitPriceWithTDS")
                    G = G + 1
                End While
            End If


            With cmbSuppliersNames
                ' The handler is attached only after the DataSource and default selections are in
                ' place, so the index changes caused by binding during load do not reach it.
                AddHandler .SelectedIndexChanged, AddressOf cmdCustumerName_SelectedValueChanged
            End With
            dtInformation.Dispose()

            ' FillAllSettings reads row 0 of dtCashier. If that row is missing, the exception
            ' lands in this block's Catch and the purchase number is not proposed.
            FillAllSettings()

            oPur = New Purchase
            StoreNo = Purchase.GetPurchasesStore()

            FillTypePrice()
            FillTaxValueCombos(cmbTax)
            cmbStore.DataSource = Store.GetAll_StoreInformations(CompID, variables.LocalBranchNo).Tables(0)
            ' Only the display column depends on the interface language. The value column is the
            ' same either way, so code that reads SelectedValue is unaffected.
            If InterfaceArabic = InterfaceLanguage Then
                cmbStore.DisplayMember = "Store_AName"
            Else
                cmbStore.DisplayMember = "Store_EName"
            End If
            cmbStore.ValueMember = "Store_ID"


            cmbBranches.DataSource = Branchs.GetAll_BranchsInformations(CompID)
            If InterfaceArabic = InterfaceLanguage Then
                cmbBranches.DisplayMember = "BranchNameAr"
            Else
                cmbBranches.DisplayMember = "BranchNameEn"
            End If
            cmbBranches.ValueMember = "BranchNo"

            Dim dtTrans As New DataTable
            dtTrans = Purchase.GetTransType()
            cmbTransType.DataSource = dtTrans
            If InterfaceArabic = InterfaceLanguage Then
                cmbTransType.DisplayMember = "Trans_ADesc"
            Else
                cmbTransType.DisplayMember = "Trans_EDesc"
            End If
            cmbTransType.ValueMember = "Trans_ID"
            ' Setting index 0 on an empty transaction-type list throws
            ' ArgumentOutOfRangeException, which ends the block.
            cmbTransType.SelectedIndex = 0
            If Not InterfaceLanguage = InterfaceArabic Then
                ' A SalePriceType of 1 gives the heading "with tax". Any other value gives
                ' "without tax".
                GV_InformationOFOrders.Columns("Col_ItemSalePrice").HeaderText = "Sale Price" & "" & IIf((SalePriceType = 1), " With Tax ", " Without Tax ")
            Else
                GV_InformationOFOrders.Columns("Col_ItemSalePrice").HeaderText = "سعر البيع" & "" & IIf((SalePriceType = 1), " شامل ", " غير شامل ")
            End If


            mtxtTransDate.Text = Now.Date.ToShortDateString()
            itemOfGroupPNL.Visible = False
            ' Val of the current maximum is used. For example, "41" proposes 42. Empty or
            ' non-numeric text gives 0, so the proposal becomes 1.
            txtTransNo.Text = Val(Purchase.GetMaxPurchaseNo) + 1
            txtTransNo.Select()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        ' The form keeps its horizontal position but is moved to the top edge of the screen.
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Location = New Point(Me.Location.X, 0)
        End If
        ' This line is outside any Try, so a missing cashier row throws out of the load handler,
        ' and the image loading below does not happen.
        Var.ShowProduct = dtCashier.Rows(0).Item("ShowProducts")
        Cb_CheckPrint.Checked = False
        Try
            ' Each image is loaded in its own Try. A missing or unreadable file therefore leaves
            ' only that button without its image, and the other buttons still get theirs.
            fs = New FileStream(mypath.FullName + "\Images\Printer.png", FileMode.Open, FileAccess.Read)
            btn_PrintLastInvoice.BackgroundImage = Image.FromStream(fs)

            btn_PrintLastInvoice.FlatAppearance.BorderSize = 0
            fs.Close()
        Catch ex As Exception

        End Try

        Try
            fs = New FileStream(mypath.FullName + "\Images\Hold.png", FileMode.Open, FileAccess.Read)
            btn_Hold.BackgroundImage = Image.FromStream(fs)
            btn_Hold.FlatAppearance.BorderSize = 0
            fs.Close()
        Catch ex As Exception

        End Try


        Try
            fs = New FileStream(mypath.FullName + "\Images\Search.png", FileMode.Open, FileAccess.Read)
            btn_SearchAboutItemByName.BackgroundImage = Image.FromStream(fs)
            btn_SearchAboutItemByName.FlatAppearance.BorderSize = 0
            fs.Close()
        Catch ex As Exception

        End Try


        Try
            ' The keyboard image path is built from the process's current directory, not from
            ' mypath like the other three images.
            Dim stPath As String = Directory.GetCurrentDirectory()
            fs = New FileStream(stPath + "\Images\Keyboard.png", FileMode.Open, FileAccess.Read)
            btn_KeyBoard1.BackgroundImage = Image.FromStream(fs)
            btn_KeyBoard1.FlatAppearance.BorderSize = 0
            fs.Close()
        Catch ex As Exception

        End Try
        ' btn_Show starts hidden no matter what the settings say.
        btn_Show.Visible = False

    End Sub
    ''' <summary>
    ''' The colours and clock labels sit in their own Try, so a bad colour only skips the later
    ''' colours; OrderNumberingMethode (87) and the price-type columns (92) are still set. Colours are stored as
    ''' ARGB integers.
    ''' </summary>
    Private Sub fillFromColors()
        Try
            bCompUnderTaxStatuse = Company.bCompUnderTaxStatuse()
            ' arrSetting is read by position throughout the form, and the colour clicks elsewhere
            ' in this class also depend on it. It must be loaded after PointNumber has been set.
            arrSetting = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
            OrderNumberingMethode = arrSetting(87).ToString()
            Try
            ' Panel5.BackColor is set here and set again from setting 71 further down, so setting
            ' 71 is the one that shows. Some lines pass the setting's text straight to FromArgb,
            ' where VB converts it to Integer implicitly. Text that is not numeric throws, and
            ' every assignment after it in this inner Try is skipped.
            Panel5.BackColor = Color.FromArgb(CInt(arrSetting(57).ToString()))
            GV_InformationOFOrders.BackgroundColor = Color.FromArgb(arrSetting(81).ToString())
            GV_InformationOFOrders.RowsDefaultCellStyle.ForeColor = Color.FromArgb(arrSetting(58).ToString())
            GV_InformationOFOrders.AlternatingRowsDefaultCellStyle.ForeColor = Color.FromArgb(arrSetting(59).ToString())
            GV_InformationOFOrders.RowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(CInt(arrSetting(60).ToString()))
            GV_InformationOFOrders.AlternatingRowsDefaultCellStyle.SelectionForeColor = Color.FromArgb(arrSetting(61).ToString())
            GV_InformationOFOrders.RowsDefaultCellStyle.BackColor = Color.FromArgb(arrSetting(77).ToString())
            GV_InformationOFOrders.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(CInt(arrSetting(78).ToString()))
            GV_InformationOFOrders.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(CInt(arrSetting(79).ToString()))
            GV_InformationOFOrders.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(CInt(arrSetting(80).ToString()))
            lblChange.ForeColor = Color.FromArgb(arrSetting(62).ToString())
            lblChange.BackColor = Color.FromArgb(arrSetting(81).ToString())
            lblChangeValue.ForeColor = Color.FromArgb(arrSetting(62).ToString())
            lblChangeValue.BackColor = Color.FromArgb(CInt(arrSetting(81).ToString()))
            groupItemPNL.BackColor = Color.FromArgb(CInt(arrSetting(63).ToString()))
            itemOfGroupPNL.BackColor = Color.FromArgb(CInt(arrSetting(64).ToString()))
            Panel2.BackColor = Color.FromArgb(CInt(arrSetting(69).ToString()))
            Panel5.BackColor = Color.FromArgb(arrSetting(71).ToString())
            Panel5.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            Panel6.BackColor = Color.FromArgb(arrSetting(73).ToString())
            lblSERVICETOTAL.BackColor = Color.FromArgb(arrSetting(73).ToString())
            lbl_Discount.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lbl_TotalBeforeTaxAndDisc.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lbl_TotalBeforeTaxAfterDisc.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            Lbl_SubTotal2.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lbl_SubTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lblSubTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lblNet.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lbl_TaxTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lblTAXTOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lblDISCUNTTOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            lblSERVICETOTAL.ForeColor = Color.FromArgb(arrSetting(74).ToString())
            btn_Save.BackColor = Color.FromArgb(arrSetting(75).ToString())
            btn_Save.ForeColor = Color.FromArgb(arrSetting(76).ToString())
            btn_Flavors.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            btn_PrintLastInvoice.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            btn_Hold.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            btn_SearchAboutItemByName.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            btn_HideItems.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            btn_PrintAndSave.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_Time.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_TransNo.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_Day.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_SupInvNo.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_SupName.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_DayCount.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_DateDayCount.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_Date1.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_DayName.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            CB_CostWithOutTax.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_Store.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_TransType.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_ToStore.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_Branch.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            lbl_Notes.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            btn_KeyBoard1.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            btn_PrintLastInvoice.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            btn_Show.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            ' The date labels and clock are filled inside the colour Try, so a bad colour setting
            ' earlier in the block leaves them empty.
            lbl_Day.Text = Date.Now.Date
            lbl_DayName.Text = Date.Now.DayOfWeek.ToString()
            Cb_CheckPrint.ForeColor = Color.FromArgb(arrSetting(72).ToString())
            ' Hour and minute are each padded to two digits. For example, 9 hours and 5 minutes
            ' become "09:05", and 14 hours and 30 minutes become "14:30".
            If Date.Now.Hour.ToString.Length > 1 Then
                lbl_Time.Text = Date.Now.Hour
            Else
                lbl_Time.Text = "0" & Date.Now.Hour
            End If
            If Date.Now.Minute.ToString.Length > 1 Then
                lbl_Time.Text &= ":" & Date.Now.Minute
            Else
                lbl_Time.Text &= ":0" & Date.Now.Minute
            End If

            Catch ex As Exception

            End Try

            ' A value of 0 in setting 92 shows the unit-price-with-tax column and sets
            ' bPriceTypeIsWithTax. Any other value shows Column2 instead and clears the flag.
            If arrSetting(92) = 0 Then
                GV_InformationOFOrders.Columns("Column2").Visible = False
                GV_InformationOFOrders.Columns("Col_UnitPriceWithTDS").Visible = True
                bPriceTypeIsWithTax = True
            Else
                GV_InformationOFOrders.Columns("Column2").Visible = True
                GV_InformationOFOrders.Columns("Col_UnitPriceWithTDS").Visible = False
                bPriceTypeIsWithTax = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies cashier permissions from the first row of dtCashier into form fields and button
    ''' states. Val turns empty or non-numeric password text into 0. The Boolean columns are
    ''' assigned directly, so a DBNull value throws, and the exception goes to the caller's Catch.
    ''' </summary>
    Private Sub FillAllSettings()
        btn_PrintLastInvoice.Enabled = dtCashier.Rows(0).Item("AllowPrintInvoice")
        Wasted_Password = Val(dtCashier.Rows(0).Item("Wasted_Password").ToString())
        ReturnProduct_Password = Val(dtCashier.Rows(0).Item("ReturnProduct_Password").ToString())
        StaffMeals_Password = Val(dtCashier.Rows(0).Item("StaffMeals_Password").ToString())
        Sample_Password = Val(dtCashier.Rows(0).Item("Sample_Password").ToString())
        AllowStaffOperation = dtCashier.Rows(0).Item("AllowStaffOperation")
        AllowSampleOperation = dtCashier.Rows(0).Item("AllowSampleOperation")
        AllowReturnProductOperation = dtCashier.Rows(0).Item("AllowReturnProductOperation")
        AllowWastedOperation = dtCashier.Rows(0).Item("AllowWastedOperation")
        btnDiscount.Enabled = dtCashier.Rows(0).Item("AllowDiscounOperation")
        DeleteHoldPasswordOfUser = dtCashier.Rows(0).Item("DeleteItemOfGrid_Password")
        MaxPerOfDiscountInGeneral = Val(dtCashier.Rows(0).Item("MaxDiscoun_Per").ToString())
    End Sub
    ''' <summary>
    ''' The barcode is taken from the button name after its first three characters. For example, a
    ''' name made of three leading characters followed by 12345 puts 12345 in the box. Focus and a
    ''' simulated Enter then let the barcode box's own Enter handling add the item. A name shorter
    ''' than three characters throws and is ignored, and the item panel is still hidden afterwards.
    ''' </summary>
    Private Sub DynamicButtonItems_Click(sender As Object, e As EventArgs)
        Try
            tbBarCode.Text = sender.Name.Substring(3)
            Panel7.Visible = False
            btn_HideItems.Visible = False
            tbBarCode.Focus()
            SendKeys.Send("{ENTER}")
        Catch ex As Exception

        End Try
        itemOfGroupPNL.Visible = False
    End Sub
    ''' <summary>
    ''' These fields remember which group button is currently highlighted, together with the font
    ''' and back colour it had before it was highlighted, so that look can be restored later.
    ''' </summary>
    Private prevGroupButton As Button
    Private prevGroupFont As System.Drawing.Font
    Private prevGroupBackColor As Color
    ''' <summary>
    ''' ButtonGroupID holds the clicked button's name. The loop compares every button in
    ''' groupItemPNL with that name, so group buttons need distinct names.
    ''' </summary>
    Private Sub DynamicButtonGroup_Click(sender As Object, e As EventArgs)
        Try
            Dim buttonGroup As New Button
            buttonGroup = sender
            ButtonGroupID = buttonGroup.Name
            For Each b As Control In groupItemPNL.Controls
                If TypeOf b Is Button Then
                    Dim groupButton As Button = CType(b, Button)
                    ' FlatStyle and TextAlign are reset on the other buttons. A previously
                    ' clicked group gets back the font and back colour it had before.
                    If b.Name <> ButtonGroupID Then
                        groupButton.FlatStyle = FlatStyle.Popup
                        groupButton.TextAlign = ContentAlignment.BottomCenter
                        If groupButton Is prevGroupButton Then
                            groupButton.Font = prevGroupFont
                            groupButton.BackColor = prevGroupBackColor
                            prevGroupButton = Nothing
                        End If
                    Else
                        groupButton.TextAlign = ContentAlignment.MiddleCenter
                        groupButton.FlatStyle = FlatStyle.Flat
                    End If
                End If
            Next
            ' The original look is saved only when a different button is clicked. Trace: clicking
            ' A saves A's look. Clicking A again keeps that saved look instead of overwriting it
            ' with the highlight. Clicking B restores A's look in the loop, clears the field, and
            ' then saves B's look.
            If buttonGroup IsNot prevGroupButton Then
                prevGroupButton = buttonGroup
                prevGroupFont = buttonGroup.Font
                prevGroupBackColor = buttonGroup.BackColor
            End If
            buttonGroup.Font = New System.Drawing.Font("Aharoni", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            ' The highlight colour comes from setting 67. If arrSetting is not loaded or holds bad
            ' text, the exception is swallowed and the item panel stays hidden.
            buttonGroup.BackColor = Color.FromArgb(CInt(arrSetting(67).ToString()))
            ' The item counter is reset before the item buttons for the chosen group are built,
            ' and then Panel7 and its hide button are shown.
            nButtonItemID = 0
            CreateItemOfGroupAndAddToPanel()
            ComboNameForFlaver = ""
            Panel7.Visible = True
            btn_HideItems.Visible = True
        Catch ex As Exception

        End Try
    End Sub
End Class
