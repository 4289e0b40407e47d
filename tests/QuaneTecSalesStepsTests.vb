Imports System.IO
Imports POSDataAccess
Imports QuaneTec

' Steps of a new restaurant's sales screen, payment, item card, table groups and rentals, each
' taken as the screen's own buttons take it.
<Collection("WizardDatabase")>
Public Class QuaneTecSalesStepsTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        POSBuissnes.PrintCrystalReport.r_BranchID = 1
        ' The cashier, company, branch and settings that the login keeps.
        QuaneTec.My.MySettings.Default.UserId = 1
        ' Sets the globals that a login would set before any screen opens. Each of these runs on
        ' every test, because xUnit builds a new instance of the class per test.
        gModule.UserID = 1
        POSBuissnes.User._CompID = 1
        POSBuissnes.User._BranchID = 1
        ' Loads the shared data for company 1 and this machine's host name. It runs after the ids
        ' above are set, which are the same ids passed here.
        GlobalData.LoadAllData(1, Net.Dns.GetHostName())
    End Sub

    ''' <summary>
    ''' This is the user-1 row the screens take as their cashier. Each test assigns it before Show,
    ''' to dtCashier on the sales screen or dtAdministratorInformation on the main window.
    ''' </summary>
    Private Function Cashier() As DataTable
        Return UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
    End Function

    ' Two items held on table 8 and recalled: the proforma prints both lines and their total.
    <Fact>
    Public Sub HeldTablesProformaPrintsItsLines()
        ' Written into the database folder before the sales screen opens, as the split-table tests
        ' also do.
        File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        ' The two products sell at 4 and 2.5 with stock 10. These are the prices the slip must
        ' show as "4.000" and "2.500".
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'2901', N'2901', N'Falafel', N'Falafel', 1, 1, 1, 1, 4, 1, 10, 1, 1, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'2902', N'2902', N'Hummus', N'Hummus', 1, 1, 1, 1, 2.5, 1, 10, 1, 1, 1, 1)")
        ' spool is a folder path. After the run, exactly one file must be in it, the printed
        ' proforma; Single() fails on none or on two.
        Dim spool = NewSpool()
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = Cashier()
                              frm.Show()
                              For Each code In {"2901", "2902"}
                                  frm.tbBarCode.Text = code
                                  frm.AddProductToGVByBarcode(False)
                              Next
                              ' The picker's table buttons carry their table number in Tag. The
                              ' handler is set up before the press that opens the picker, so it is
                              ' in place when the picker shows.
                              Screens.WhenOpen(Of frm_HoldTablesInsert)(Sub(p) p.flpHoldTables.Controls.OfType(Of Button).First(Function(b) CInt(b.Tag) = 8).PerformClick())
                              ' The first Hold places the order on table 8. The second Hold, with
                              ' the retrieval handler pressing H8, brings it back, so the proforma
                              ' prints a recalled table.
                              frm.btn_Hold.PerformClick()
                              Screens.WhenOpen(Of frm_HoldTablesRetrieval)(Sub(r) Screens.Press(r, "H8"))
                              frm.btn_Hold.PerformClick()
                              frm.btn_PrintProfoma.PerformClick()
                          End Using
                      End Sub)
        Dim slip = File.ReadAllText(Directory.GetFiles(spool).Single())
        Assert.Contains("OrderNumber = 8", slip)
        Assert.Contains("(2 rows)", slip)
        ' The [^\n]* keeps each match on one slip line, so the price and the name must sit in the
        ' same row.
        Assert.Matches("\| 4\.000 \| [^\n]*\| Falafel \|", slip)
        Assert.Matches("\| 2\.500 \| [^\n]*\| Hummus \|", slip)
        ' The two proforma tables must be empty once the slip is printed, which is checked as one
        ' summed count of 0.
        Assert.Equal(0, CInt(db.Scalar("SELECT (SELECT COUNT(*) FROM PreMasterInvoice) + (SELECT COUNT(*) FROM SlavInvPre)")))
    End Sub

    ' A held line with no offer price: its proforma keeps the line under the header.
    <Fact>
    Public Sub ProformaKeepsAHeldLineWithoutOfferPrice()
        ' Hold 1703 and its single line are written straight into the tables, with OfferPrice
        ' NULL. That is the case under test.
        db.Scalar("INSERT INTO Hold_Table (Hold_Number, BranchID, CompID, CasheerNo, PointNo, HoldTime) VALUES (1703, 1, 1, 1, 1, GETDATE())")
        db.Scalar("INSERT INTO SlaveTable (Table_No, Item_Barcode, Ptoducts_Desc, Qty, Sell_Price, Unit_Price, OfferPrice, BranchID, CompID) VALUES (1703, N'2903', N'Tea', 1, 2, 2, NULL, 1, 1)")
        Dim converted = POSBuissnes.PreSalesInvoice.InsertDataFromSlaveTableToPreInvoice(POSBuissnes.Hold_Table.Get_SlaveTableByHoldNo(1703))
        ' The line count is read before the deletes below, since they clear the proforma tables it
        ' counts.
        Dim lines = CInt(db.Scalar("SELECT COUNT(*) FROM SlavInvPre WHERE Inv_No = 1703"))
        ' The cleanup runs before the asserts, so a failing assert does not leave hold 1703 or its
        ' proforma rows for later tests.
        POSBuissnes.PreSalesInvoice.DeleteProformaMastaer()
        POSBuissnes.PreSalesInvoice.DeleteProformaSales()
        db.Scalar("DELETE FROM SlaveTable WHERE Table_No = 1703")
        db.Scalar("DELETE FROM Hold_Table WHERE Hold_Number = 1703")
        Assert.True(converted)
        Assert.Equal(1, lines)
    End Sub

    ' "abc" typed in the paid box and Cash pressed: the code's message, and no payment is taken.
    <Fact>
    Public Sub LettersInThePaidBoxAreRefused()
        ' Both variables live outside the lambda so they can be checked after OnSta returns. frm
        ' stays Nothing only if construction never happened.
        Dim text As String = Nothing, frm As frmPayment2 = Nothing
        Screens.OnSta(Sub()
                          frm = New frmPayment2(False, False, 0, 0D, "Cash customer", "0.00", 25.0, 25.0, False, 0, "", "", "0", "0", 0D)
                          frm.nPaymentsType = 1
                          frm.SelectedValueCustomerCombo = 1
                          frm.CashierID = 1
                          ' This handler is registered before ShowDialog, which does not return
                          ' until the form closes. The nested message handler is registered before
                          ' the presses that raise the message.
                          Screens.WhenOpen(Of frmPayment2)(Sub(f)
                                                               Screens.WhenOpen(Of frm_Msg)(Sub(m) text = Screens.Find(Of Label)(m, "lbl_Msg").Text)
                                                               Screens.Find(Of TextBox)(f, "Txt_payment").Text = "abc"
                                                               ' Cash is pressed with "abc" in Txt_payment, and
                                                               ' btn_PayBack is pressed after it.
                                                               Screens.Press(f, "BtnCash", "btn_PayBack")
                                                           End Sub)
                          frm.ShowDialog()
                      End Sub)
        Assert.Equal("Enter a valid value", text)
        ' With the payment refused, DtMultiPayment is still Nothing, so no payment row was built.
        Assert.Null(frm.DtMultiPayment)
    End Sub

    ' A customer of price type 2 chosen on the sales screen: both items come at their P_Price2.
    <Fact>
    Public Sub CustomersPriceTypePricesTheItems()
        ' Saved as the customer card saves it, in the new database's first city and region.
        CustomerData.AddCustomer(2931, 1, "", "Wholesale Sami", "0790", "", "Street 2", "", "", "", "", "", "", 500, 1, 0, 1, False, 1, 2, 0,
                                 Date.Today, "", Date.Today, Date.Today.AddYears(1), "", 1, 1, 1, "", "", 0, 0, 0, 0, 1, "")
        ' The two products have P_Price1 10 and 6 and P_Price2 8 and 5. Only the second set adds
        ' up to the subtotal asserted below.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Price2, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'2931', N'2931', N'Rice', N'Rice', 1, 1, 1, 1, 10, 8, 1, 10, 1, 1, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Price2, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'2932', N'2932', N'Oil', N'Oil', 1, 1, 1, 1, 6, 5, 1, 10, 1, 1, 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = Cashier()
                              frm.Show()
                              ' The customer is chosen before any scan, so both lines are priced
                              ' for his price type.
                              frm.cmdCustumerName.SelectedValue = 2931
                              For Each code In {"2931", "2932"}
                                  frm.tbBarCode.Text = code
                                  frm.AddProductToGVByBarcode(False)
                              Next
                              ' The expected subtotal is 8 + 5 = 13.000. At P_Price1 it would read
                              ' 16.000.
                              Assert.Equal("13.000 JD", frm.lblSubTotal.Text)
                          End Using
                      End Sub)
    End Sub

    ' A scale item made with the item card's scale button (a weight code of class 21, kilograms)
    ' sells a weight barcode of it: 1.250 kg at its price.
    <Fact>
    Public Sub ScaleItemMadeOnTheCardSellsItsWeight()
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (294, 'Butcher', 'Butcher', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, MainCategory_ID, CompID, BranchID) VALUES (2941, 'Lamb', 'Lamb', 294, 294, 1, 1)")
        Dim barcode As String = Nothing
        Screens.OnSta(Sub()
                          Using card As New frm_Products
                              card.Show()
                              ' New runs first; only then is the scale button expected to be
                              ' enabled.
                              card.btn_StripNew.PerformClick()
                              Assert.True(card.CB_scale.Enabled)
                              card.cmbMainCatName.SelectedValue = 294
                              ' Setting SelectedValue in code does not raise
                              ' SelectionChangeCommitted, which WinForms raises only on a user's
                              ' pick. So the handler is called directly, as a pick would call it.
                              Screens.CallPrivate(card, "cmbMainCatName_SelectionChangeCommitted", card.cmbMainCatName, EventArgs.Empty)
                              card.cmbSubCatName.SelectedValue = 2941
                              ' The scale button fills txtP_Barcode, and that value is read back
                              ' for the sale below.
                              card.btn_BarcodItemM.PerformClick()
                              barcode = card.txtP_Barcode.Text
                              card.txtP_AName.Text = "Lamb chops"
                              card.txtCost.Text = "5"
                              card.txtp_Price1.Text = "8"
                              card.txtP_CurrentQty.Text = "20"
                              ' Closes the message that the save shows, so the save can finish.
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              card.btn_StripSave.PerformClick()
                          End Using
                          Using frm As New frmFrontOffice
                              frm.dtCashier = Cashier()
                              frm.Show()
                              ' Six digits are appended to the card's barcode. The asserts require
                              ' the line quantity to be 1.25 and the subtotal 1.25 × 8 = 10.000.
                              frm.tbBarCode.Text = barcode & "012505"
                              frm.AddProductToGVByBarcode(False)
                              Assert.Equal(1.25, CDbl(frm.nformationOFOrdersGV.Rows(0).Cells("Col_Qty").Value))
                              Assert.Equal("10.000 JD", frm.lblSubTotal.Text)
                          End Using
                      End Sub)
        ' The barcode begins with the class digits 21, and the saved product is flagged IsScale.
        Assert.StartsWith("21", barcode)
        Assert.True(CBool(db.Scalar("SELECT IsScale FROM Products WHERE P_Barcode = '" & barcode & "'")))
    End Sub

    ' Two table groups made one after the other on the group card, without pictures: each is
    ' saved with its own number and name, and the second New starts from empty boxes.
    <Fact>
    Public Sub TwoTableGroupsGetTheirOwnNumbers()
        ' This is the id the first new group should get: MAX + 1, or 1 on an empty table. For
        ' example, a maximum of 4 gives Hall id 5 and Terrace id 6, since the two are expected to
        ' be consecutive.
        Dim first As Integer = CInt(db.Scalar("SELECT ISNULL(MAX(R_RoomID), 0) + 1 FROM GroupBilliards_Table"))
        Dim secondName As String = Nothing
        Screens.OnSta(Sub()
                          Using card As New frm_GroupTableBilliards
                              card.Show()
                              For Each group In {"Hall", "Terrace"}
                                  card.btn_StripNew.PerformClick()
                                  ' Read right after New and before appending the name. After the
                                  ' loop it holds the second pass's value, which must be "", so
                                  ' the first group's name did not survive New.
                                  secondName = card.txtTableNameGroup.Text
                                  ' &= appends to whatever New left, so leftover text would end up
                                  ' in the saved name.
                                  card.txtTableNameGroup.Text &= group
                                  card.txtBarcodeTableGroup.Text = "29"
                                  Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                                  card.btn_StripSave.PerformClick()
                                  ' Refresh runs after each save and before the next New.
                                  card.btn_StripRefresh.PerformClick()
                              Next
                          End Using
                      End Sub)
        Assert.Equal("", secondName)
        Assert.Equal("Hall", db.Scalar("SELECT GroupName FROM GroupBilliards_Table WHERE R_RoomID = " & first))
        Assert.Equal("Terrace", db.Scalar("SELECT GroupName FROM GroupBilliards_Table WHERE R_RoomID = " & (first + 1)))
    End Sub

    ' A new rental of 1200 typed over its 0.00, four yearly instalments saved, the first paid: the
    ' receipt voucher opens on the rental's customer, and the window fits a 1366x768 screen.
    <Fact>
    Public Sub RentalOf1200IsPaidByItsCustomersReceipt()
        ' Customer 2961 is the one the rental must pick and the receipt voucher must open on.
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_Name, Cust_Phone, Cust_Address, CompID, BranchID) VALUES (2961, 2, N'Tenant 2961', N'0792961', N'', 1, 1)")
        Dim receiptCustomer As Object = Nothing, total As String = Nothing
        Screens.OnSta(Sub()
                          Using rental As New frm_Rental
                              rental.Show()
                              ' The window must fit within 1366 pixels wide and 700 high.
                              Assert.True(rental.Width <= 1366 AndAlso rental.Height <= 700)
                              Dim row = rental.DG_Custmer.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("Col_No1").Value) = 2961)
                              ' The row is found by its Col_No1 value, and CellClick is called
                              ' directly to pick it.
                              Screens.CallPrivate(rental, "DG_Custmer_CellClick", rental.DG_Custmer, New DataGridViewCellEventArgs(0, row.Index))
                              ' The total box's click handler runs first. The assert on "1200"
                              ' afterwards shows the typed text replaced the whole old value
                              ' rather than adding to it.
                              Screens.CallPrivate(rental, "txt_TotalP_Click", rental.txt_TotalP, EventArgs.Empty)
                              rental.txt_TotalP.SelectedText = "1200"
                              ' These two picks give the instalments that the asserts check: four
                              ' parts of 1200 / 4 = 300 each.
                              rental.ComboBox1.SelectedIndex = 1
                              rental.ComboBox2.SelectedIndex = 3
                              rental.Btn_Save.PerformClick()
                              ' Clicking the first payment row picks the instalment that the
                              ' receipt voucher then pays.
                              Screens.CallPrivate(rental, "DG_Payment_CellClick", rental.DG_Payment, New DataGridViewCellEventArgs(0, 0))
                              Screens.WhenOpen(Of frm_ReceiptVoucher)(Sub(v)
                                                                          receiptCustomer = v.cmbCustomer.SelectedValue
                                                                          Screens.Press(v, "btn_Save", "btn_Close")
                                                                      End Sub)
                              ' The handler records the voucher's customer and saves before
                              ' closing. So the paid status checked below comes from this voucher.
                              rental.Btn_ReceiptVoucher.PerformClick()
                              total = rental.txt_TotalP.Text
                          End Using
                      End Sub)
        Assert.Equal("1200", total)
        Assert.Equal(2961, CInt(receiptCustomer))
        ' The instalments must add up to 1200, and the single one with P_statuse = 1 must be 300.
        Assert.Equal(1200.0, CDbl(db.Scalar("SELECT SUM(P_value) FROM RentalCustomer WHERE No = 2961")))
        Assert.Equal(300.0, CDbl(db.Scalar("SELECT P_value FROM RentalCustomer WHERE No = 2961 AND P_statuse = 1")))
    End Sub

    ' The supplier card closed brings the main buttons back; closed while another card (the table
    ' groups') is open, it leaves them hidden, so none lies over that card.
    <Fact>
    Public Sub MainButtonsComeBackOnlyWhenNoChildIsLeft()
        ' This relative path resolves inside db.Folder, because the constructor made that folder
        ' the current directory.
        File.WriteAllText("pos.txt", "1")
        Screens.OnSta(Sub()
                          Using main As New MainForm("")
                              main.dtAdministratorInformation = Cashier()
                              main.Show()
                              ' This menu item opens frm_PurchasesSupplier as an MDI child. It
                              ' must be the only one, since Single() is used to close it.
                              main.تعريفالموردينToolStripMenuItem.PerformClick()
                              main.MdiChildren.OfType(Of frm_PurchasesSupplier)().Single().Close()
                              Assert.True(main.btnInvoice.Visible)
                              ' The group card is opened first and stays open while the supplier
                              ' card opens and closes.
                              main.مجموعــاتالطـاولاتToolStripMenuItem.PerformClick()
                              main.تعريفالموردينToolStripMenuItem.PerformClick()
                              main.MdiChildren.OfType(Of frm_PurchasesSupplier)().Single().Close()
                              ' DoEvents lets the messages queued by the close run before
                              ' visibility is checked.
                              Application.DoEvents()
                              ' The buttons' panel stays hidden while the group card is still a
                              ' child.
                              Assert.False(main.FlowLayoutPanel1.Visible)
                              main.MdiChildren.OfType(Of frm_GroupTableBilliards)().Single().Close()
                              Application.DoEvents()
                              Assert.True(main.FlowLayoutPanel1.Visible)
                          End Using
                      End Sub)
    End Sub

    ' Update and Delete pressed on the group card while no group is picked ask for one.
    <Fact>
    Public Sub TableGroupCardAsksForAGroupWhenNoneIsPicked()
        Dim asked As Integer
        Screens.OnSta(Sub()
                          Using card As New frm_GroupTableBilliards
                              card.Show()
                              ' Clears the tree's selection, so both buttons meet the no-group
                              ' case.
                              card.treeGroupsTables.SelectedNode = Nothing
                              For Each button In {card.btn_StripUpdate, card.btn_StripDelete}
                                  ' A handler is registered anew for each button, so the message
                                  ' from each press is counted and closed.
                                  Screens.WhenOpen(Of frm_Msg)(Sub(m)
                                                                   asked += 1
                                                                   m.Close()
                                                               End Sub)
                                  button.PerformClick()
                              Next
                          End Using
                      End Sub)
        ' One message per button: two presses, two messages.
        Assert.Equal(2, asked)
    End Sub
End Class
