Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' Customers' money on the wizard's database: receipt vouchers in the drawer and the statement,
' gift vouchers, rentals, contracts, instalments and SMS, through the screens that hold them.
<Collection("WizardDatabase")>
Public Class QuaneTecCustomerJobsTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        QuaneTec.My.MySettings.Default.UserId = 1
    End Sub

    ' A cash voucher saved on the receipt voucher screen is in the cash inquiry's drawer, and the
    ' inquiry's close is saved and reported done (the form closes, a Z reading is printed).
    <Fact>
    Public Sub ReceiptVoucherIsInTheDrawerAndTheCashCloseIsDone()
        Dim before = CInt(db.Scalar("SELECT COUNT(*) FROM ReceiptsCash"))
        Dim closed As Boolean
        OnSta(Sub()
                  Using voucher As New frm_ReceiptVoucher
                      voucher.Show()
                      voucher.txtValue.Text = "7.5"
                      voucher.btn_Save.PerformClick()
                  End Using
                  Using cash As New frmReceiptCash With {.nUserIDThatOpenThisForm = 1}
                      WhenOpen(Of frm_Keypad)(Sub(k) Press(k, "button1", "done"))
                      cash.Show()
                      Assert.True(Val(GetType(frmReceiptCash).GetField("lblReceipts", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(cash)) >= 7.5)
                      cash.brnDoeAndSave.PerformClick()
                      closed = cash.IsDisposed OrElse Not cash.Visible
                  End Using
              End Sub)
        Assert.True(closed)
        Assert.Equal(before + 1, CInt(db.Scalar("SELECT COUNT(*) FROM ReceiptsCash")))
    End Sub

    ' Today's statement of a customer lists a credit sale of today and a voucher stored with its
    ' time; the credit screen's voucher list has the voucher too.
    <Fact>
    Public Sub TodaysStatementListsTheCreditSaleAndTheVoucher()
        Dim today = Date.Today.ToString("yyyy-MM-dd")
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_Name, CompID, BranchID) VALUES (701, 1, N'Statement 701', 1, 1)")
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Branch_No, Company_No, Sell_Date, Sell_Time, Customer_No, payment_type_No, Paid_Value) VALUES (701, 1, 1, 1, '" & today & "', '" & today & " 10:00', 701, 7, 12)")
        db.Scalar("INSERT INTO Receipt_Vouchers (Receipt_Voucher_ID, Receipt_Voucher_Date, Receipt_From, Receipt_Voucher_Val, Visibility, CompID, BranchID) VALUES (701, '" & today & " 15:00', 701, 12, 1, 1, 1)")
        Dim statement = SalesReportMaker.SP_StatmentOfAccount(Date.Today, Date.Today, 701, -1, 0, True)
        Assert.Equal({12.0, 0.0}, statement.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("Debit"))))
        Dim listed As DataTable = ReceiptVoucher.ReturnReceiptInformation(701, Date.Today.ToShortDateString, Date.Today.ToShortDateString)
        Assert.Equal(12.0, CDbl(Assert.Single(listed.Rows.Cast(Of DataRow))("Receipt_Voucher_Val")))
    End Sub

    ' The gift voucher report of a customer totals his vouchers' values.
    <Fact>
    Public Sub GiftVoucherReportTotalsTheCustomersVouchers()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_Name, CompID, BranchID) VALUES (702, 1, N'Gift 702', 1, 1)")
        db.Scalar("INSERT INTO Gift_Voucher (Gift_ID, Gift_Barcode, Customer_No, Owner, Gift_Value, CurrentValue, Create_Date, CompID, BranchID) VALUES (0, N'70200', 702, N'Gift 702', 30, 20, '2024-01-02', 1, 1)")
        OnSta(Sub()
                  Using report As New frm_customeraccount
                      report.Show()
                      report.Cmb_D_Customer.SelectedValue = 702
                      Assert.Equal("30", report.LbTotal.Text)
                      Assert.Equal("20", report.LbSub.Text)
                      Assert.Equal("1", report.LbNo.Text)
                  End Using
              End Sub)
    End Sub

    ' A rental customer chosen on the rental screen shows his instalments, and the one chosen is
    ' paid by the receipt voucher that the screen opens, received from him.
    <Fact>
    Public Sub RentalInstalmentIsPaid()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_Name, Cust_Phone, Cust_Address, CompID, BranchID) VALUES (703, 2, N'Tenant 703', N'0797030703', N'', 1, 1)")
        For i = 1 To 2
            Customer.InsertCustomerPayment(i, 703, 600, New Date(2024, i, 1), 1200, 0)
        Next
        OnSta(Sub()
                  Using rental As New frm_Rental
                      rental.Show()
                      Dim row = rental.DG_Custmer.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("Col_No1").Value) = 703)
                      CallPrivate(rental, "DG_Custmer_CellClick", rental.DG_Custmer, New DataGridViewCellEventArgs(0, row.Index))
                      Assert.Equal("703", rental.txt_No.Text)
                      Assert.Equal(2, rental.DG_Payment.Rows.Count)
                      CallPrivate(rental, "DG_Payment_CellClick", rental.DG_Payment, New DataGridViewCellEventArgs(0, 0))
                      WhenOpen(Of frm_ReceiptVoucher)(Sub(v) Press(v, "btn_Save", "btn_Close"))
                      rental.Btn_ReceiptVoucher.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM RentalCustomer WHERE No = 703 AND P_statuse = 1")))
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Receipt_Vouchers WHERE Receipt_From = 703")))
    End Sub

    ' Save pressed on a tenant of four yearly instalments of 300, the first paid, keeps the paid one
    ' and spreads the 900 left over the three unpaid: four instalments of 1200 in all.
    <Fact>
    Public Sub RentalSavedWithAPaidInstalmentKeepsItsTotal()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_Name, Cust_Phone, Cust_Address, CompID, BranchID) VALUES (707, 2, N'Tenant 707', N'0797070707', N'', 1, 1)")
        For i = 1 To 4
            Customer.InsertCustomerPayment(i, 707, 300, New Date(2024, 3 * i - 2, 1), 1200, 1)
        Next
        db.Scalar("UPDATE RentalCustomer SET P_statuse = 1 WHERE No = 707 AND ID = 1")
        OnSta(Sub()
                  Using rental As New frm_Rental
                      rental.Show()
                      Dim row = rental.DG_Custmer.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("Col_No1").Value) = 707)
                      CallPrivate(rental, "DG_Custmer_CellClick", rental.DG_Custmer, New DataGridViewCellEventArgs(0, row.Index))
                      rental.Btn_Save.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM RentalCustomer WHERE No = 707 AND ID = 1 AND P_statuse = 1")))
        Assert.Equal(4, CInt(db.Scalar("SELECT COUNT(*) FROM RentalCustomer WHERE No = 707")))
        Assert.Equal(1200.0, CDbl(db.Scalar("SELECT SUM(P_value) FROM RentalCustomer WHERE No = 707")), 3)
    End Sub

    ' Two tenants added by the rental screen's New customer get two numbers, each the next that the
    ' customer window proposes, and the rental list shows each under its own.
    <Fact>
    Public Sub RentalScreensNewCustomersGetTwoNumbers()
        db.Scalar("INSERT INTO CustomersGroups (Cust_Group_ID, Cust_Group_Name, Cust_Group_NameEng, Cust_Group_Status, CompID, BranchID) VALUES (3603, N'Tenants 3603', N'Tenants 3603', 1, 1, 1)")
        Dim listed As New Dictionary(Of String, String)
        OnSta(Sub()
                  Using rental As New frm_Rental
                      rental.Show()
                      For Each tenant In {"Omar 3603", "Sara 3603"}
                          WhenOpen(Of frm_InvoiceCustomer)(Sub(c)
                                                               c.btn_StripNew.PerformClick()
                                                               c.txtCustName.Text = tenant
                                                               c.cmbCustGrp.SelectedValue = 3603
                                                               c.btn_StripSave.PerformClick()
                                                           End Sub)
                          rental.Button_New.PerformClick()
                      Next
                      For Each row In rental.DG_Custmer.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("Col_CustName").Value.ToString.EndsWith(" 3603"))
                          listed(row.Cells("Col_No1").Value.ToString) = row.Cells("Col_CustName").Value.ToString
                      Next
                  End Using
              End Sub)
        Assert.Equal({"Omar 3603", "Sara 3603"}, listed.Values.OrderBy(Function(n) n))
    End Sub

    ' The point that the wizard adds shows the main window's contracts menu.
    <Fact>
    Public Sub ContractsMenuShowsOnANewPoint()
        OnSta(Sub()
                  Using main As New MainForm("")
                      CallPrivate(main, "GetPointInfo")
                      Assert.Equal("1", GetType(MainForm).GetField("Contract", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(main))
                  End Using
              End Sub)
    End Sub

    ' An instalment plan entered from the menu takes the total typed on it; the statement lists
    ' the customer chosen on it.
    <Fact>
    Public Sub InstalmentPlanIsEnteredFromTheMenu()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_Name, CompID, BranchID) VALUES (704, 1, N'Plan 704', 1, 1)")
        OnSta(Sub()
                  Using plan As New Frm_Premiums With {.IsDetails = False}
                      plan.Show()
                      plan.cmbCustomer.SelectedValue = 704
                      Assert.False(plan.txtSalePrice.ReadOnly)
                      plan.txtSalePrice.Text = "300"
                      plan.txtPremiumCounts.Text = "3"
                      Assert.Equal("100", plan.txtPremiumValue.Text)
                      plan.btn_Save.PerformClick()
                      ' Opened from the menu, the window closes once the plan is saved.
                      Assert.True(plan.IsDisposed OrElse Not plan.Visible)
                  End Using
                  Using statement As New Frm_Premiums
                      statement.Show()
                      statement.cmbCustomer.SelectedValue = 704
                      CallPrivate(statement.cmbCustomer, "OnSelectionChangeCommitted", EventArgs.Empty)
                      Assert.Equal("Plan 704", CType(statement.gvPremiums.DataSource, DataTable).Rows(0)("Cust_Name"))
                  End Using
              End Sub)
        Assert.Equal(3, CInt(db.Scalar("SELECT COUNT(*) FROM Tbl_SlavePremium s JOIN Tbl_Premiums p ON p.ID = s.MasterID WHERE p.CustomerID = 704")))
    End Sub

    ' An SMS to a customer group goes to the gateway typed on the screen, one per customer with a
    ' phone (the web API stand-in, POS_WEBAPI or port 5080), with its text whole; a phone that is
    ' not all digits is passed over, not the rest of the group.
    <Fact>
    Public Sub SmsToACustomerGroupReachesTheGateway()
        db.Scalar("INSERT INTO CustomersGroups (Cust_Group_ID, Cust_Group_Name, Cust_Group_NameEng, Cust_Group_Status, CompID, BranchID) VALUES (705, N'SMS 705', N'SMS 705', 1, 1, 1)")
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_Name, Cust_Phone, CompID, BranchID) VALUES (700, 705, N'Sms 700', N'079 705 0700', 1, 1)")
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_Name, Cust_Phone, CompID, BranchID) VALUES (705, 705, N'Sms 705', N'0797050705', 1, 1)")
        Dim gateway = If(Environment.GetEnvironmentVariable("POS_WEBAPI"), "http://127.0.0.1:5080/") & "sms"
        OnSta(Sub()
                  Using sms As New Frm_SMS
                      sms.Show()
                      sms.CB_SendMsgToCust.Checked = True
                      sms.Cmb_SubCat.SelectedValue = 705
                      sms.txt_Link.Text = gateway
                      sms.txt_KeyNo.Text = "962"
                      sms.txt_MsgText.Text = "Offer705 & more"
                      ' The screen shows the gateway's answer in a message box.
                      Dim answer As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                      AddHandler answer.Tick, Sub() Application.OpenForms.OfType(Of Form)().Where(Function(f) f IsNot sms).ToList().ForEach(Sub(f) f.Close())
                      sms.btn_Send.PerformClick()
                      answer.Dispose()
                  End Using
              End Sub)
        Dim kept = New Net.WebClient().DownloadString(gateway)
        ' The stand-in writes "&" as \u0026.
        Assert.Contains("""mobile_number"":""962797050705"",""msg"":""Offer705 \u0026 more""", kept)
    End Sub

    ' A supplier saved with its account is copied into the chart of accounts by the accounting
    ' page's supplier transfer, which reports how many were transferred; suppliers without an
    ' account before it don't stop it.
    <Fact>
    Public Sub AccountingPageTransfersTheSuppliersAndCountsThem()
        File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (701, N'No account 701', 1, 1)")
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (702, N'No account 702', 1, 1)")
        Dim supplier As New Supplier(706, "Spice House 706", "", "0797060706", "", "", "", "", "Omar", "", "", "", 0, False, "", 0, 0, "021000706", 1, 0, 0, "", 0, "")
        Assert.Equal(0, CInt(supplier.SaveSupplier()))
        Assert.Equal("021000706", db.Scalar("SELECT Acc FROM Suppliers WHERE Sup_ID = 706"))
        Dim count As String = Nothing
        ' The accounting page shows when setting 218 (show accounting, slot 217) is on.
        Dim shown = db.Scalar("SELECT Status FROM SettingsProgram WHERE ID = 218 AND PointNumber = 1").ToString()
        db.Scalar("UPDATE SettingsProgram SET Status = '1' WHERE ID = 218")
        Try
            OnSta(Sub()
                      Using settings As New frm_ProgramSettings
                          settings.Show()
                          settings.integrationTab.SelectedTab = settings.TabP_TabAccountIntegration
                          ' The page asks whether to transfer; Yes.
                          Dim yes As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                          AddHandler yes.Tick, Sub() Application.OpenForms.OfType(Of Form)().Where(Function(f) f IsNot settings).ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Yes)
                          settings.btn_TrasferSupplier.PerformClick()
                          yes.Dispose()
                          count = settings.lbl_PurchaseTrans.Text
                      End Using
                  End Sub)
        Finally
            db.Scalar("UPDATE SettingsProgram SET Status = '" & shown & "' WHERE ID = 218")
        End Try
        Assert.Equal("Spice House 706", db.Scalar("SELECT AccountDetailNameAr FROM Acc_AccountDetail WHERE AccountDetailID = '021000706'"))
        Dim suppliers = CInt(db.Scalar("SELECT COUNT(*) FROM Suppliers WHERE Acc <> ''"))
        Assert.EndsWith(" " & suppliers, count)
    End Sub
End Class
