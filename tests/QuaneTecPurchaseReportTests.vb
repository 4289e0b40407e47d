Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The purchase invoice screen and the sales report screen, opened as the main window opens them, on
' the wizard's database.
<Collection("WizardDatabase")>
Public Class QuaneTecPurchaseReportTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    ' A quantity typed on the keypad from the purchase grid gives the line and the invoice their
    ' totals again: the store's item query costs the item 2 with its tax of 0.5, so 3; three of
    ' them are 9, and 4.5 of tax.
    <Fact>
    Public Sub QuantityTypedInThePurchaseGridRecalculatesTheTotal()
        db.Scalar("INSERT INTO Tax (Tax_ID, TaxARDesc, TAXEnDesc, Tax_Value, NORSANIAActive) VALUES (84, N'50', N'50', 50, 1)")
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (84, N'Bakery', N'Bakery', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (84, N'Flour', N'Flour', 84, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, CompID, BranchID) VALUES (N'8401', N'8401', N'Flour', N'Flour', 84, 84, 1, 84, 5, 2, 10, 1, 1, 1)")
        ' The user card saves this password; the wizard's first user has none, and the screen reads it.
        db.Scalar("UPDATE UserPremissions SET DeleteItemOfGrid_Password = N'' WHERE User_ID = 1")
        Screens.OnSta(Sub()
                          Using frm As New frmPurchase
                              frm.dtCashier = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              frm.tbBarCode.Text = "8401"
                              frm.AddProductToGVByBarcode(False)
                              Screens.WhenOpen(Of frm_Keypad)(Sub(k) Screens.Press(k, "button3", "done"))
                              Dim click As New DataGridViewCellMouseEventArgs(frm.Qty.Index, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                              Screens.CallPrivate(frm, "nformationOFOrdersGV_CellMouseClick", frm.nformationOFOrdersGV, click)
                              Dim line = frm.dtsAllTable.Tables(0).Rows(0)
                              Assert.Equal(9.0, CDbl(line("TotalPrice")))
                              Assert.Equal(4.5, CDbl(line("TaxV")))
                              Assert.Contains("13.50", frm.btnTotal.Text)
                          End Using
                      End Sub)
    End Sub

    ' The report screen's Load fills the lists that its reports filter by, and Refresh lists a
    ' saved invoice of the day.
    <Fact>
    Public Sub SalesReportLoadFillsItsListsAndRefreshShowsTheInvoice()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES (N'8402', N'8402', N'Rice', N'Rice', 1, 1, 1, 1, 5, 2, 10, 1, 1)")
        Dim lines As New DataTable
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        lines.Rows.Add(1, False, 5, 5, 0, "8402", "Rice", 1, 1, 2, 0, 2, 0, 0, 0, "8402")
        Assert.Equal(1, New POSDataAccess.InvoiceDataAcces().AddNew_MasterInvoice(8402, Date.Today, Date.Now, 1, 1, 1, 1, 1, 1, 1, Date.Today.Year, 10, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, 10, "-1",
                                                                    lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False))
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              Assert.Equal(-1, CInt(frm.cmdCashier.SelectedValue))
                              Assert.True(frm.cmdCashier.Items.Count > 1)
                              Assert.True(frm.cmdPoints.Items.Count > 1)
                              frm.btn_Refresh.PerformClick()
                              Dim invoices = CType(frm.gvAllMasterInvoice.DataSource, DataTable)
                              Assert.Single(invoices.Select("Invoice_No = 8402"))
                              ' The salesmen's tab binds its lists when opened; its Refresh lists the day's invoices too.
                              frm.TabControl1.SelectedTab = frm.TabP_RptSalesForSuppliers
                              frm.btn_Refrsh.PerformClick()
                              Assert.Single(CType(frm.GvMaster.DataSource, DataTable).Select("Invoice_No = 8402"))
                          End Using
                      End Sub)
    End Sub
    ' A purchase invoice of two items from a supplier, closed on the payment window, raises their
    ' stock by what was bought; a purchase return takes it out again.
    <Fact>
    Public Sub PurchaseRaisesTheStockAndItsReturnLowersIt()
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (85, N'Mills', 1, 1)")
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (85, N'Grain', N'Grain', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (85, N'Oats', N'Oats', 85, 1, 1)")
        For Each code In {"8501", "8502"}
            db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, CompID, BranchID) VALUES (N'" & code & "', N'" & code & "', N'Oats', N'Oats', 85, 85, 1, 1, 5, 2, 10, 1, 1, 1)")
        Next
        db.Scalar("UPDATE UserPremissions SET DeleteItemOfGrid_Password = N'' WHERE User_ID = 1")
        For Each voucher In {1, 5}
            Screens.OnSta(Sub()
                              Using frm As New frmPurchase
                                  frm.dtCashier = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                                  frm.Show()
                                  frm.cmbSuppliersNames.SelectedValue = 85
                                  For Each code In {"8501", "8502"}
                                      frm.tbBarCode.Text = code
                                      frm.AddProductToGVByBarcode(False)
                                  Next
                                  Screens.WhenOpen(Of frmPayment3)(Sub(p)
                                                                       p.cmbVoucherType.SelectedValue = voucher
                                                                       p.btn_Done.PerformClick()
                                                                   End Sub)
                                  frm.btnTotal.PerformClick()
                              End Using
                          End Sub)
            Assert.Equal(If(voucher = 1, 11, 10), CInt(db.Scalar("SELECT SUM(P_Current_Qnty) / 2 FROM Products WHERE P_Barcode IN (N'8501', N'8502')")))
        Next
        ' The day's purchases list both vouchers, and the invoice prints both of its items.
        Dim listed As DataRow() = Nothing
        Screens.OnSta(Sub()
                          Using f As New frm_AllPurchasesOfTheCurrentDay
                              f.Show()
                              listed = CType(f.gvAllMasterPurchases.DataSource, DataTable).Select("Sup_Name = 'Mills'")
                          End Using
                      End Sub)
        Assert.Equal(2, listed.Length)
        Assert.Equal(2, Purchase.PrintPurchases(CInt(listed(1)("Purchase_No"))).Rows.Count)
    End Sub

    ' The quick search for a supplier lists the invoice that sold his item, not the other one.
    <Fact>
    Public Sub QuickSearchForASupplierListsHisInvoicesOnly()
        For Each n In {7301, 7302}
            db.Scalar($"INSERT INTO Products (P_ID, P_Barcode, P_EDesc, SupplierNo, CompID, BranchID) VALUES (N'{n}', N'{n}', N'Item {n}', {If(n = 7301, 73, 0)}, 1, 1)")
            db.Scalar($"INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Sell_Date, Sell_Time) VALUES ({n}, 1, 1, 1, '2016-03-07', '2016-03-07 10:00')")
            db.Scalar($"INSERT INTO SlaveInv (Inv_No, POSNo, CompID, BranchNo, Item_Barcode, Qty, Sell_Price) VALUES ({n}, 1, 1, 1, N'{n}', 1, 5)")
        Next
        Dim found = POSDataAccess.SalesReportMakerDataAcces.dtAllMasterInvoicesQuickSearch("07/03/2016", "07/03/2016", ":", ":", -1, -1, -1, -1, -1, "Invoice_No", "", 73, -1, -1)
        Assert.Equal({7301}, found.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Invoice_No"))))
    End Sub

    ' The quick search for credit sales lists the credit invoice, not the cash one.
    <Fact>
    Public Sub QuickSearchForAPaymentTypeListsItsInvoicesOnly()
        For Each n In {7311, 7317}
            db.Scalar($"INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, payment_type_No, Sell_Date, Sell_Time) VALUES ({n}, 1, 1, 1, {n - 7310}, '2016-03-08', '2016-03-08 10:00')")
        Next
        Dim found = POSDataAccess.SalesReportMakerDataAcces.dtAllMasterInvoicesQuickSearch("08/03/2016", "08/03/2016", ":", ":", -1, -1, 7, -1, -1, "Invoice_No", "", 0, -1, -1)
        Assert.Equal({7317}, found.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Invoice_No"))))
    End Sub

    ' The batch-number search of the sales tab hands the invoice of the card payment double-clicked
    ' there to the report's batch filter: the report lists that invoice alone, and its spend per
    ' visitor, with no visitor counts on the day's invoices, is a number.
    <Fact>
    Public Sub BatchNumberSearchFiltersTheReportToThePaymentsInvoice()
        Dim lines As New DataTable
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        lines.Rows.Add(1, False, 5, 5, 0, "8403", "Oil", 1, 1, 1, 0, 2, 0, 0, 0, "8403")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES (N'8403', N'8403', N'Oil', N'Oil', 1, 1, 1, 1, 5, 2, 10, 1, 1)")
        For Each no In {8403, 8404}
            Call New POSDataAccess.InvoiceDataAcces().AddNew_MasterInvoice(no, Date.Today, Date.Now, 1, 1, 1, 1, 1, 1, 1, Date.Today.Year, 10, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, 5, "-1",
                                                                      lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False)
        Next
        db.Scalar("INSERT INTO MasterInvoiceIntegration (Invoice_No, BatchNum, Inv_NoIntegration, Reference_Id, TransactionType, TransDateTime) VALUES (8404, 84, N'T84', N'R84', N'Sale', GETDATE())")
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              frm.RB_FullSearch.Checked = True
                              Screens.WhenOpen(Of Frm_BatchNoSearch)(Sub(f)
                                                                         f.txtBatchNo.Text = "84"
                                                                         f.btn_Search.PerformClick()
                                                                         Screens.CallPrivate(f.gvMassIntegration, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                                                                     End Sub)
                              frm.btn_BatchNoSearch.PerformClick()
                              Assert.Equal({8404}, CType(frm.gvAllMasterInvoice.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Invoice_No"))))
                              Assert.Matches("^[0-9.,]+$", frm.lblAvgConPerson.Text)
                          End Using
                      End Sub)
    End Sub
End Class
