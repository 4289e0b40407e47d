Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The sales report screen's report buttons and the other screens' buttons and links that had no
' handler, on two sales of an item of their own (one cash, one on credit to a customer).
<Collection("WizardDatabase")>
Public Class QuaneTecReportButtonsTests
    ''' <summary>
    ''' The collection's shared database; the constructor and every test run their SQL through its
    ''' Scalar.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    ''' <summary>
    ''' Runs before each test. It moves the working folder to the database's folder, writes pos.txt
    ''' holding 1 and sets the report's company and branch to 1 on every run, but seeds the item,
    ''' customer and two invoices only when item 8601 is not there yet.
    ''' </summary>
    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        ' The database outlives each test instance, so the seed rows are written once and every
        ' later test reads the same two sales.
        If CInt(db.Scalar("SELECT COUNT(*) FROM Products WHERE P_ID = N'8601'")) > 0 Then Return
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (86, N'Drinks86', N'Drinks86', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (86, N'Cold86', N'Cold86', 86, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, CompID, BranchID) VALUES (N'8601', N'8601', N'Juice86', N'Juice86', 86, 86, 1, 1, 2, 1, 20, 1, 1)")
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, CompID, BranchID) VALUES (86, N'Huda', 1, 1, 1)")
        ' The columns are added without a type, so each is a string column and the values given to
        ' Rows.Add are stored as text.
        Dim lines As New DataTable
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        ' The single line is item 8601 at sale price 2 with cost 1 and quantity 2, so the cash
        ' invoice saved from it comes to 4.
        lines.Rows.Add(1, False, 2, 2, 0, "8601", "Juice86", 86, 1, 2, 0, 1, 0, 0, 0, "8601")
        ' 8601: two in cash (4); 8602: three on credit (payment type 7) to Huda (6).
        Call New POSDataAccess.InvoiceDataAcces().AddNew_MasterInvoice(8601, Date.Today, Date.Now, 0, 1, 1, 1, 1, 1, 1, Date.Today.Year, 4, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, 4, "-1",
                                                                  lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False)
        ' The table is reused, so the cash invoice must be saved before this change; quantity 3 at
        ' price 2 gives the credit invoice its 6.
        lines.Rows(0)("Quantity") = 3
        ' This call differs from the one above only in invoice 8602, 86 where the cash sale passes
        ' 1, 6 where it passes 4, and 7 where it passes 1, matching the credit sale the comment
        ' above describes.
        Call New POSDataAccess.InvoiceDataAcces().AddNew_MasterInvoice(8602, Date.Today, Date.Now, 0, 1, 1, 1, 1, 1, 86, Date.Today.Year, 6, 7, 1, 1, -1, "-1", "-1", "-1", -1, -1, 6, "-1",
                                                                  lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False)
    End Sub

    ' The report a button shows in the viewer, as its text.
    Friend Shared Function Shown(ByVal button As Button) As String
        ' Stays Nothing when the click opens no report viewer, which makes the callers' Contains
        ' and Matches checks fail.
        Dim text As String = Nothing
        ' The handler is registered before the click because the click only returns once the
        ' viewer is gone. The handler renders the report to text and closes the viewer, which lets
        ' the click return.
        Screens.WhenOpen(Of frmCrystal_ReportsViewer)(Sub(v)
                                                          text = v.r.Render()
                                                          v.Close()
                                                      End Sub)
        button.PerformClick()
        Return text
    End Function

    ' Tax per invoice and the older tax by day list each sale line; the customer's sales list the
    ' credit invoice alone; the related items list the one sold with it; the sales by group of all
    ' stores sum the item's five at 2; print-all prints each listed invoice on A4 and marks it
    ' printed.
    <Fact>
    Public Sub SalesTabReportButtonsShowTheSales()
        ' The A4 files printed at the end of this test are counted in this folder.
        Dim folder = NewSpool()
        Dim listed As Integer
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              Dim tax = Shown(frm.btn_TaxTransfer)
                              Assert.Contains("Report: SelesTaxByInvoice", tax)
                              ' The tax report must have a row for invoice 8602 with 6 in its
                              ' fourth column.
                              Assert.Matches("8602 \| [^|]+\| [^|]+\| 6 \|", tax)
                              Assert.Contains("Report: SelesTaxByDay", Shown(frm.btn_taxOld))
                              ' Choosing customer 86 limits the customer report to the credit
                              ' invoice, so it lists one row.
                              frm.cmdCustomers.SelectedValue = 86
                              Dim customer = Shown(frm.btn_SalesCustomers)
                              Assert.Contains("(1 rows)", customer)
                              Assert.Matches("8602 \| .+\| Huda \| .+\| 6\s", customer)
                              ' A row per quantity sold, as the report's query groups its lines.
                              Dim byGroup = Shown(frm.btn_SalesProductbygroup)
                              ' The sales are split by quantity: the cash line is 2 at 2, which
                              ' makes 4, and the credit line is 3 at 2, which makes 6. They do not
                              ' appear as one row of 5 worth 10.
                              Assert.Matches("2 \| Juice86 \| Cold86 \| [^|]+\| 4 \|", byGroup)
                              Assert.Matches("3 \| Juice86 \| Cold86 \| [^|]+\| 6 \|", byGroup)
                              ' The related item sold with the credit invoice.
                              db.Scalar("INSERT INTO SlaveAltrativProduct (Barcod, Inv_No, Item_Barcode, Products_Desc, Qty, Sell_Price, Sub_Cat_ID, CompID, BranchID) VALUES (N'8601', 8602, N'8601', N'Straw86', 1, 0.5, 86, 1, 1)")
                              Assert.Contains("Straw86", Shown(frm.btn_RelatedItem))
                              ' Setting -1 clears the customer filter and the refresh reloads the
                              ' grid. The count taken after it is the number of A4 files expected
                              ' once print-all has run.
                              frm.cmdCustomers.SelectedValue = -1
                              frm.btn_Refresh.PerformClick()
                              listed = frm.gvAllMasterInvoice.Rows.Count
                              ' The print form that print-all opens is answered with its A4
                              ' button.
                              Screens.WhenOpen(Of Frm_InvPrinting)(Sub(f) Screens.Press(f, "btnPrintA4"))
                              frm.btn_PrintAllInv.PerformClick()
                          End Using
                      End Sub)
        ' Each invoice listed in the grid gives one A4 file in the spool folder.
        Assert.Equal(listed, Directory.GetFiles(folder, "*A4*").Length)
        ' Both seeded invoices must be marked as printed after print-all.
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM MasterInvoice WHERE Invoice_No IN (8601, 8602) AND Print_copy = 1")))
    End Sub

    ' The stock count of the item's main category, its branch's movements of the day and a serial's
    ' movements each show the item.
    <Fact>
    Public Sub StockAndSerialTabsShowTheItem()
        ' This one serial movement ties serial S8601 to the credit invoice and to item 8601, so
        ' the serial report has a single row to list.
        db.Scalar("INSERT INTO SerialMove (SerialNumberID, Inv_No, Vou_No, Rinv_no, RVou_No, Prodact) VALUES (N'S8601', 8602, 0, 0, 0, N'8601')")
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              ' The tab is selected first so that its combo boxes and buttons are
                              ' the ones in use.
                              frm.TabControl1.SelectedTab = frm.TabP_Jard
                              frm.ComMain.SelectedValue = 86
                              Assert.Matches("\| 8601 \| .*\| Juice86 \| 8601", Shown(frm.Btn_JardPrint1))
                              frm.CmbStoreJard.SelectedValue = 1
                              ' Store 1's report must show the item's codes and names twice, then
                              ' a number, then 5 and 0.
                              Assert.Matches("8601 \| 8601 \| Juice86 \| Juice86 \| \d+ \| 5 \| 0 \|", Shown(frm.Btn_JardPrint2))
                              frm.TabControl1.SelectedTab = frm.TabP_SerialsNo
                              ' The serial and the barcode are both filled in, and the report must
                              ' show exactly that serial's one movement.
                              frm.txtSerial.Text = "S8601"
                              frm.txtBarcod.Text = "8601"
                              Dim serial = Shown(frm.btn_SerialPrint)
                              Assert.Contains("(1 rows)", serial)
                              Assert.Contains("S8601 |", serial)
                          End Using
                      End Sub)
    End Sub

    ' With the head office's sales (CSS.txt) holding the item, the search finds it, its sales by
    ' date list the day's five and the month chart has the month with them on the day.
    <Fact>
    Public Sub StatisticsTabShowsTheHeadOfficesSalesOfTheItem()
        ' CSS.txt gets the encrypted connection string of this same database, so the screen reads
        ' the head office's sales from the test database.
        File.WriteAllText(Path.Combine(db.Folder, "CSS.txt"), POSDataAccess.SharedModule.Encrypt(POSDataAccess.SharedModule.ConStr(False)))
        ' The row takes its outlet and branch from branch 1's CompNote and BranchNote. It stores
        ' today's date as text in year.month.day form and sells 5 of item 8601 at 2.
        db.Scalar("INSERT INTO Test_SalesView (id, Outlet_ID, branch_id, trans_date, trans_time, receipt_number, item_code, Barcode, item_description, quantity, unit_price) " &
                  "SELECT 8601, CompNote, BranchNote, N'" & Date.Today.ToString("yyyy.MM.dd") & "', N'10:00:00', 8602, N'8601', N'8601', N'Juice86', 5, 2 FROM Branchs WHERE BranchNo = 1")
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              frm.TabControl1.SelectedTab = frm.TabP_SalesStatistics
                              frm.TxtProducts.Text = "8601"
                              ' The search must run before the by-date button, which lists the
                              ' sales of the item it found.
                              frm.btn_search.PerformClick()
                              frm.btn_SalesAccordingDate.PerformClick()
                              Dim byDate = CType(frm.Gv_SalesByDate.DataSource, DataTable)
                              ' All of the day's sales fall on one date, so the table has a single
                              ' row whose Sum_Qty is 5.
                              Assert.Equal(5.0, CDbl(byDate.Rows.Cast(Of DataRow)().Single()("Sum_Qty")))
                              frm.Btn_MonthChart.PerformClick()
                              ' The series is named by the year, a slash and the month number, and
                              ' the month number has no leading zero.
                              Dim month = frm.Chart4.Series(Date.Today.Year & "/" & Date.Today.Month)
                              ' The one point's X value is today's day of the month.
                              Assert.Equal(Date.Today.Day, month.Points.Single().XValue)
                          End Using
                      End Sub)
    End Sub

    ' The customer's credit invoice is on its credit report and the receipt of the day on its
    ' deposit report; the items held in each store are posted as that store's purchase.
    <Fact>
    Public Sub CreditAndDepositReportsAndItemsTransfer()
        ' A receipt of 5 from customer 86 today, which is the single row the deposit report must
        ' list.
        db.Scalar("INSERT INTO Receipt_Vouchers (Receipt_Voucher_ID, Receipt_Voucher_Date, Receipt_Voucher_Val, Receipt_From, Receipt_Voucher_Type, Statment, CompID, BranchID) VALUES (8601, GETDATE(), 5, 86, 1, N'Paid86', 1, 1)")
        ' Store 1 holds 7 of the item and the new back store 8602 holds 3.
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, P_Cost, CompID, BranchID) VALUES (8601, 1, 7, 1, 1, 1)")
        db.Scalar("INSERT INTO Stores (Store_ID, Store_AName, Store_EName, SalesStore, BranchNo, CompID, BranchID) VALUES (8602, N'Back 8602', N'Back 8602', 0, 1, 1, 1)")
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, P_Cost, CompID, BranchID) VALUES (8601, 8602, 3, 1, 1, 1)")
        Screens.OnSta(Sub()
                          Using credit As New frm_CreditCustomer
                              credit.Show()
                              credit.CombCustomer.SelectedValue = 86
                              ' The credit report must show invoice 8602 for Huda with value 6.
                              Assert.Matches("8602 \| [^|]+\| Huda \| 6\s", Shown(credit.btn_CreditReport))
                              Dim deposits = Shown(credit.btn_DepositReport)
                              Assert.Contains("(1 rows)", deposits)
                              Assert.Contains("Paid86", deposits)
                          End Using
                          Using card As New frm_Products
                              card.Show()
                              ' The transfer button sits on the cost tab, which is selected before
                              ' the button is pressed.
                              card.TabControlProducts.SelectedTab = card.TabP_Cost
                              card.Btn_ItemsTrans.PerformClick()
                              ' After the transfer has run, the card hides its button.
                              Assert.False(card.Btn_ItemsTrans.Visible)
                          End Using
                      End Sub)
        ' Each store's holding is posted as a purchase line, so the quantities add up to 7 + 3 =
        ' 10.
        Assert.Equal(10.0, CDbl(db.Scalar("SELECT SUM(Qty) FROM SlavePurchase WHERE Item_Barcode = N'8601'")))
    End Sub

    ' What the user adds on the definition screen T that a link opens.
    Private Sub Added(Of T As Form)(ByVal sql As String)
        ' The handler runs the insert while the definition screen is open and then closes it. When
        ' the link handler goes on, it must reload its list and pick up the new row.
        Screens.WhenOpen(Of T)(Sub(f)
                                   db.Scalar(sql)
                                   f.Close()
                               End Sub)
    End Sub

    ' Each category, group or region link opens the screen of its list; what is added there is in
    ' the list afterwards.
    <Fact>
    Public Sub DefinitionLinksReadTheirListsAnew()
        ' Searches the combo box's bound DataRowView items for a row whose given column equals the
        ' id.
        Dim has = Function(cmb As ComboBox, column As String, id As Integer) cmb.Items.Cast(Of DataRowView)().Any(Function(r) CInt(r(column)) = id)
        ' One event argument with no link is shared by every link handler, and each handler is
        ' called directly through CallPrivate.
        Dim click = New LinkLabelLinkClickedEventArgs(Nothing)
        Screens.OnSta(Sub()
                          ' City 87 is written before the customer screen opens, so its city list
                          ' includes it. The region added later belongs to this city.
                          db.Scalar("INSERT INTO Tbl_Cities (ID, ArName, EnName, CompID, BranchID) VALUES (87, N'Irbid87', N'Irbid87', 1, 1)")
                          EditCust = ""
                          Using customer As New frm_Customer(False, False)
                              customer.Show()
                              customer.btn_StripNew.PerformClick()
                              ' The form handles its pending messages before the city is chosen.
                              Application.DoEvents()
                              ' The city is chosen before the region link is clicked, because
                              ' region 87 belongs to city 87.
                              customer.Cmd_City.SelectedValue = 87
                              Added(Of Frm_Region)("INSERT INTO Tbl_Region (ID, CityID, ArName, EnName, DeliveryValue, CompID, BranchID) VALUES (87, 87, N'North87', N'North87', N'1', 1, 1)")
                              Screens.CallPrivate(customer, "lbl_Region_LinkClicked", customer.lbl_Region, click)
                              Assert.True(has(customer.Cmd_Region, "ID", 87))
                              ' Group 88 is used here and group 87 further down, because both rows
                              ' go into CustomersGroups.
                              Added(Of frm_CustomerGroup)("INSERT INTO CustomersGroups (Cust_Group_ID, Cust_Group_Name, Cust_Group_Status, Cust_Group_Discount, CompID, BranchID) VALUES (88, N'Staff88', 1, 0, 1, 1)")
                              Screens.CallPrivate(customer, "ll_CustomerGroup_LinkClicked", customer.ll_CustomerGroup, click)
                              Assert.True(has(customer.cmbCustGrp, "Cust_Group_ID", 88))
                          End Using
                          Using price As New Frm_EditPrice
                              price.Show()
                              ' The sub category is written under category 87.
                              Added(Of frm_SubCategory)("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (87, N'Chips87', N'Chips87', 87, 1, 1)")
                              Screens.CallPrivate(price, "ll_SubCat_LinkClicked", price.ll_SubCat, click)
                              Assert.True(has(price.cmbSubCatName, "Sub_Cat_ID", 87))
                          End Using
                          Using account As New frm_customeraccount
                              account.Show()
                              Added(Of frm_InvoiceCustomerGroup)("INSERT INTO CustomersGroups (Cust_Group_ID, Cust_Group_Name, Cust_Group_Status, Cust_Group_Discount, CompID, BranchID) VALUES (87, N'VIP87', 1, 0, 1, 1)")
                              Screens.CallPrivate(account, "ll_CustGroup_LinkClicked", account.ll_CustGroup, click)
                              Assert.True(has(account.cmbCustGrp, "Cust_Group_ID", 87))
                          End Using
                          Using card As New frm_Products
                              card.Show()
                              ' The card's load leaves a message that ends the next dialog's loop at once.
                              Application.DoEvents()
                              Added(Of frm_MainCategory)("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (87, N'Snacks87', N'Snacks87', 1, 1)")
                              Screens.CallPrivate(card, "ll_MainCat_LinkClicked", card.ll_MainCat, click)
                              Assert.True(has(card.cmbMainCatName, "Cat_ID", 87))
                          End Using
                      End Sub)
    End Sub
    ' The by-date table's export writes each row's values as they are, the last exported one (the
    ' item code) whole, in code page 1250.
    <Fact>
    Public Sub ByDateExportKeepsTheLastValueOfEachRow()
        File.WriteAllText(Path.Combine(db.Folder, "CSS.txt"), POSDataAccess.SharedModule.Encrypt(POSDataAccess.SharedModule.ConStr(False)))
        ' The item name holds a Č and braces. The export must write this name as it is.
        db.Scalar("INSERT INTO Test_SalesView (id, Outlet_ID, branch_id, trans_date, trans_time, receipt_number, item_code, Barcode, item_description, quantity, unit_price) " &
                  "SELECT 8603, CompNote, BranchNote, N'" & Date.Today.ToString("yyyy.MM.dd") & "', N'10:00:00', 8603, N'8603', N'8603', N'Čaj {86}', 2, 1 FROM Branchs WHERE BranchNo = 1")
        ' The save dialog is given this path. The assertion then reads ByDate2_ShortData.txt from
        ' the same folder.
        Dim saved = Path.Combine(db.Folder, "ByDate.csv")
        Screens.OnSta(Sub()
                          Using frm As New frm_salesreportmaker
                              frm.Show()
                              frm.TabControl1.SelectedTab = frm.TabP_SalesStatistics
                              frm.TxtProducts.Text = "8603"
                              frm.btn_search.PerformClick()
                              frm.btn_SalesAccordingDate.PerformClick()
                              ' The save dialog is given the file name and its Save button pressed.
                              Dim dialog As Func(Of String, Object) = Function(n) GetType(FileDialog).GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frm.SaveFileDialog)
                              ' The dialog is modal and blocks the click below, so a timer running
                              ' on the same UI thread fills it in. The timer is started before the
                              ' click because nothing runs after the click until the dialog
                              ' closes.
                              Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
                              AddHandler tm.Tick, Sub()
                                                      ' Every tick does nothing until the dialog's form
                                                      ' exists and can be seen. Stopping the timer at once
                                                      ' keeps a later tick from typing and clicking a
                                                      ' second time.
                                                      If dialog("form") Is Nothing OrElse Not CType(dialog("form"), Form).Visible Then Return
                                                      tm.Stop()
                                                      CType(dialog("fileNameComboBox"), ComboBox).Text = saved
                                                      CType(dialog("openSaveButton"), Button).PerformClick()
                                                  End Sub
                              tm.Start()
                              frm.Btn_ExportByDate.PerformClick()
                          End Using
                      End Sub)
        ' The file is read in code page 1250, the same as the assertion's Č. Its second line must
        ' end with the name, the code and the barcode, separated by " , ".
        Assert.EndsWith(" , Čaj {86} , 8603 , 8603", File.ReadAllLines(Path.Combine(db.Folder, "ByDate2_ShortData.txt"), Text.Encoding.GetEncoding(1250))(1))
    End Sub

    ' Two credit invoices of one customer of equal value are both in the credit report's table.
    <Fact>
    Public Sub CreditReportKeepsTwoInvoicesOfEqualValue()
        ' The customer has two credit invoices, 6421 and 6422, each worth 5 and dated on the day
        ' the report covers.
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, CompID, BranchID) VALUES (6421, N'Sami64', 1, 1, 1)")
        For n = 6421 To 6422
            db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Customer_No, payment_type_No, Paid_Value, Sell_Date, Sell_Time) VALUES (" & n & ", 1, 1, 1, 6421, 7, 5, '2020-01-01', '2020-01-01 10:00')")
        Next
        Dim dt As DataTable = POSDataAccess.ReceiptVoucherData.ReturnCreditInformationprint(6421, #1/1/2020#, #1/1/2020#, 1, 1)
        ' Both rows must be kept, so Paid adds up to 5 + 5 = 10. Merging the two equal rows into
        ' one would give 5.
        Assert.Equal(10.0, dt.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("Paid"))), 3)
    End Sub

    ' The lines by invoice number and point are the lines of that invoice.
    <Fact>
    Public Sub SlaveLinesByIdAreThoseOfTheInvoice()
        ' The lines asked for by invoice 8602 on point 1 must all be lines of invoice 8602.
        Dim dt = POSDataAccess.SalesReportMakerDataAcces.dtGetSlaveInvInfoByID(False, 1, -1, 8602, 1)
        Assert.Equal({8602}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Invoice_No"))).Distinct())
    End Sub

    ' With no dates and no invoice, the tax details keep to the company's and branch's lines.
    <Fact>
    Public Sub TaxDetailsWithoutDatesKeepToTheBranch()
        ' Invoice 6451, its cashier and its one line are all in branch 2 of company 1.
        db.Scalar("INSERT INTO Users (Users_ID, User_Full_Name, CompID, BranchID) VALUES (6451, N'Omar64', 1, 2)")
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Company_No, Branch_No, Customer_No, Cashier_No, payment_type_No, Paid_Value, Sell_Date, Sell_Time) VALUES (6451, 1, 1, 2, 86, 6451, 1, 2, '2020-01-01', '2020-01-01 10:00')")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, CompID, Item_Barcode, Qty, Sell_Price) VALUES (6451, 1, 2, 1, N'8601', 1, 2)")
        ' The "-1" and ":" arguments leave out the dates and the invoice. Branch 1's credit
        ' invoice 8602 must be listed, and branch 2's invoice 6451 must not.
        Dim dt = POSDataAccess.SalesReportMakerDataAcces.GetAllInformationAboutTax(1, 1, -1, "-1", "-1", ":", ":", 1, False)
        Assert.Contains(8602, dt.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Invoice_No"))))
        Assert.DoesNotContain(6451, dt.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Invoice_No"))))
    End Sub
End Class
