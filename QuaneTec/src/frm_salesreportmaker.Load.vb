Imports POSBuissnes

Partial Public Class frm_salesreportmaker
    ''' <summary>
    ''' As its twin report screen: the interface language picks the resources, then the designer
    ''' builds the controls.
    ''' </summary>
    Public Sub New()
        If InterfaceLanguage = InterfaceArabic Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("ar")
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en")
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' As the customer-cars report screen loads: the company's tax mode and the settings are read,
    ''' the range is set to today, every list that the reports filter by gets its rows with an "All"
    ''' row first, and the report of the day is shown.
    ''' </summary>
    Private Sub frm_salesreportmaker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FirstTime keeps the date handlers from reloading while the screen is filled.
        FirstTime = True
        ' The screen's queries read its own branch number field.
        LocalBranchNo = variables.LocalBranchNo
        AllowToClick = True
        Dim ds As DataSet = Company.GetCompanyInformations_ByID(1)
        If ds.Tables(0).Rows.Count > 0 Then CompanyIncludeTax = ds.Tables(0).Rows(0).Item(10).ToString
        arrSetting = programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)

        ' The reports open on the whole of today.
        dtpStartDate.Value = Date.Today
        dtpEndDate.Value = Date.Today
        For Each box In {mtbStartTime, mtStartTimeReturnProduct, T1}
            box.Text = "00:00"
        Next
        For Each box In {mtbEndTime, mtEndTimeReturnProduct, T2}
            box.Text = "23:59"
        Next

        Dim Points As String = IIf(InterfaceLanguage = InterfaceArabic, "Point_AName", "Point_EName")
        Dim OrderTypes As String = IIf(InterfaceLanguage = InterfaceArabic, "ADesc", "EDesc")
        FillList(cmdCashier, SalesReportMaker.dtAllCashiersInformation(CompID, LocalBranchNo), "User_Full_Name", "Users_ID")
        FillList(CombCashierNameReturnProduct, SalesReportMaker.dtAllCashiersInformation(CompID, LocalBranchNo), "User_Full_Name", "Users_ID")
        FillList(CombEmply, SalesReportMaker.dtAllEmplyInformation(), "User_Full_Name", "Users_ID")
        FillList(comboEmp, SalesReportMaker.dtAllEmplyInformation(), "User_Full_Name", "Users_ID")
        FillList(cmdCustomers, SalesReportMaker.dtAllCustomersInformation(), "Cust_Name", "Cust_ID")
        FillList(cmbCustomerGroups, CustomerGroup.GetAll_CustomerGroupInformations(CompID, LocalBranchNo).Tables(0), "Cust_Group_Name", "Cust_Group_ID")
        ' The invoice searches take supplier 0 as no supplier filter.
        FillList(cmbSuppliers, Supplier.GetAll_SupplierInformations(0).Tables(0), "Sup_Name", "Sup_ID", 0)
        FillList(cmdCustomers2, SalesReportMaker.dtAllCustomersInformation(), "Cust_Name", "Cust_ID")
        FillList(cmdPaymentType, SalesReportMaker.dtAllPaymentsTypesInformation(), "EDesc", "Pymnt_Type_ID")
        FillList(cmdProduct, SalesReportMaker.dtAllProductsInformation(CompID, LocalBranchNo), "P_EDesc", "P_Barcode")
        FillList(cmdReturnProduct, SalesReportMaker.dtAllProductsInformation(CompID, LocalBranchNo), "P_EDesc", "P_Barcode")
        FillList(cmbGroupItem, SalesReportMaker.dtGroupItemInformation(), "Sub_Cat_EDesc", "Sub_Cat_ID")
        FillList(cmbRetGroupItem, SalesReportMaker.dtGroupItemInformation(), "Sub_Cat_EDesc", "Sub_Cat_ID")
        FillList(ddl_SuplierSubCat, SalesReportMaker.dtGroupItemInformation(), "Sub_Cat_EDesc", "Sub_Cat_ID")
        ' The tax queries take "Select All" as the open tax filter.
        FillList(cmdTax, SalesReportMaker.dtAllTaxValueInformation(), "Tax_Value", "Tax_ID", "Select All")
        FillList(cmdPoints, SalesReportMaker.dtAllPointInformation(), Points, "Point_ID")
        FillList(CombPointNameReturnProduct, SalesReportMaker.dtAllPointInformation(), Points, "Point_ID")
        FillList(cmdOrderType, SalesReportMaker.dtGetOrderType(), OrderTypes, "No")
        ' The stock count takes 0 as every category and a branch number for its branch report; the
        ' sales by group take -1 as every store.
        FillList(ComMain, Store.SelectAll_MainCategoriesInformations(CompID, LocalBranchNo).Tables(0), "Cat_EDesc", "Cat_ID", 0)
        FillList(CmbSub, SalesReportMaker.dtGroupItemInformation(), "Sub_Cat_EDesc", "Sub_Cat_ID", 0)
        FillList(Cmb_StoreQty, Store.GetAll_StoreInformations(CompID, LocalBranchNo).Tables(0), "Store_EName", "Store_ID")
        CmbStoreJard.DisplayMember = "BranchNameEn"
        CmbStoreJard.ValueMember = "BranchNo"
        CmbStoreJard.DataSource = Branchs.GetAll_BranchsInformations(CompID)

        ' The invoice lines are cleared when a range has no invoice, so the table is there first.
        dtSlaveInv = New DataTable
        GetValues()
        FilldataMasterReturnProducts()
        FirstTime = False
        ChngFromShift = True
    End Sub

    ''' <summary>
    ''' Binds a filter list with an "All" row first, whose value leaves that filter open. The members
    ''' are set before the rows, so a handler that the binding raises reads a real value.
    ''' </summary>
    Private Sub FillList(cmb As ComboBox, dt As DataTable, display As String, value As String, Optional all As Object = -1)
        Dim dr As DataRow = dt.NewRow
        dr(display) = ChangeMessages("All")
        dr(value) = all
        dt.Rows.InsertAt(dr, 0)
        cmb.DisplayMember = display
        cmb.ValueMember = value
        cmb.DataSource = dt
    End Sub

    ''' <summary>
    ''' The salesman's invoices of the range, with their total and the salesman's commission on it.
    ''' The salesman and order-type lists are bound when their tab is opened.
    ''' </summary>
    Private Sub btn_Refrsh_Click(sender As Object, e As EventArgs) Handles btn_Refrsh.Click, cmbSalesMan.SelectedIndexChanged
        If Not IsNumeric(cmbSalesMan.SelectedValue) OrElse Not IsNumeric(CmbOrderType.SelectedValue) Then Exit Sub
        Dim dt As DataTable = SalesReportMaker.dtAllMasterInvoicesSalesMan(D1.Value.ToShortDateString, D2.Value.ToShortDateString, T1.Text, T2.Text, CmbOrderType.SelectedValue,
                                                                          cmbSalesMan.SelectedValue, If(ddl_SuplierSubCat.SelectedValue, -1), LocalBranchNo)
        GvMaster.DataSource = dt
        GvSlave.DataSource = Nothing
        Dim Total As Double = Val(dt.Compute("SUM(Paid_Value)", "").ToString)
        Dim Commission As Double = 0
        If cmbSalesMan.SelectedValue <> -1 Then Commission = Val(CType(cmbSalesMan.SelectedItem, DataRowView)("Commission").ToString)
        lblTotoal.Text = Total.ToString(FormatDecimals)
        lblTotoal2.Text = dt.Rows.Count
        lblCommission.Text = Commission
        lblValueCommission.Text = (Total * Commission / 100).ToString(FormatDecimals)
    End Sub

    ''' <summary>
    ''' The lines of the clicked invoice.
    ''' </summary>
    Private Sub GvMaster_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GvMaster.CellClick
        If e.RowIndex = -1 Then Exit Sub
        Dim inv As DataRowView = GvMaster.Rows(e.RowIndex).DataBoundItem
        GvSlave.DataSource = SalesReportMaker.dtGetSlaveInvInformation2(inv("Invoice_No"), inv("point_No"))
    End Sub

    ''' <summary>
    ''' The salesmen's report of the range in the report viewer.
    ''' </summary>
    Private Sub btn_RepPrintAllSuppliers_Click(sender As Object, e As EventArgs) Handles btn_RepPrintAllSuppliers.Click
        If Not IsNumeric(cmbSalesMan.SelectedValue) OrElse Not IsNumeric(CmbOrderType.SelectedValue) Then Exit Sub
        Using FM As New frmCrystal_ReportsViewer()
            FM.r = PrintCrystalReport.PrintSalesMan(D1.Value.ToShortDateString, D2.Value.ToShortDateString, T1.Text, T2.Text, CmbOrderType.SelectedValue, cmbSalesMan.SelectedValue, "Invoice_No")
            FM.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The movements of the serial number typed for the item number typed, on the serials tab.
    ''' </summary>
    Private Sub btn_SerialPrint_Click(sender As Object, e As EventArgs) Handles btn_SerialPrint.Click
        Using FM As New frmCrystal_ReportsViewer()
            FM.r = PrintCrystalReport.PrinSerial(txtSerial.Text.Trim, txtBarcod.Text.Trim)
            FM.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The stock count of every item (each item's own quantity) of the chosen main and sub category
    ''' (All: every one) on A4.
    ''' </summary>
    Private Sub Btn_JardPrint1_Click(sender As Object, e As EventArgs) Handles Btn_JardPrint1.Click
        Using FM As New frmCrystal_ReportsViewer()
            FM.r = PrintCrystalReport.PrintJardA4(CmbSub.SelectedValue, ComMain.SelectedValue, True)
            FM.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Each item's quantities bought, sold and returned in the chosen branch between the two dates.
    ''' </summary>
    Private Sub Btn_JardPrint2_Click(sender As Object, e As EventArgs) Handles Btn_JardPrint2.Click
        Using FM As New frmCrystal_ReportsViewer()
            FM.r = PrintCrystalReport.QtyOneStore(CmbStoreJard.SelectedValue, JardD1.Value, JardD2.Value)
            FM.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' The invoices of the chosen customer and payment type (All: every one) in the range.
    ''' </summary>
    Private Sub btn_SalesCustomers_Click(sender As Object, e As EventArgs) Handles btn_SalesCustomers.Click
        Using FM As New frmCrystal_ReportsViewer()
            FM.r = PrintCrystalReport.SP_invoice(cmdCustomers.SelectedValue, dtpStartDate.Value, dtpEndDate.Value, -1, cmdPaymentType.SelectedValue)
            FM.ShowDialog()
        End Using
    End Sub
End Class
