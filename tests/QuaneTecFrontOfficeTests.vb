Imports System.IO
Imports POSDataAccess
Imports QuaneTec

' The sales screen, created as the main window's Invoice button creates it and shown modeless.
<Collection("WizardDatabase")>
Public Class QuaneTecFrontOfficeTests
    ''' <summary>
    ''' Shared database fixture for the "WizardDatabase" collection. Every test seeds rows and reads
    ''' results back through db.Scalar with raw SQL, and uses db.Folder as the working folder.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and passes in the one fixture shared
    ''' by the collection, so this constructor runs before every test.
    ''' </summary>
    Public Sub New(db As WizardDatabase)
        Me.db = db
        ' Relative paths used while the forms run resolve to the fixture's folder. Some tests drop
        ' files there (water.txt, pos.txt) before opening the sales screen.
        Directory.SetCurrentDirectory(db.Folder)
    End Sub

    <Fact>
    Public Sub NumberButtonsTypeTheQuantityOfTheNextItem()
        ' Every form interaction in this class runs inside a Screens.OnSta delegate. Values needed
        ' afterwards are captured into outer locals and asserted once the delegate returns.
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              ' dtCashier is set before Show so that the screen's Load already has
                              ' the cashier. It is the first table of user 1's information, looked
                              ' up by id and password "1".
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              frm.btn_Two.PerformClick()
                              frm.btn_Five.PerformClick()
                              ' Each number button appends its digit to the buffered quantity
                              ' rather than adding to it: 2 then 5 reads "25", not 7.
                              Assert.Equal("25", frm.lblQtyInBuffer.Text)
                          End Using
                      End Sub)
    End Sub

    ' A cashier saved as the user card saves one opens the screen as the login opens it (its Load
    ' reads the cashier's rights) and sells an item by its barcode, paid in cash: the invoice is saved with its line and the item leaves the stock.
    <Fact>
    Public Sub CashierOpensTheSalesScreenAndSellsAnItemByBarcode()
        ' Creates user 21 with password "1". The same id and password are used below to fetch the
        ' cashier row the way the login fetches it.
        UserData.AddUser(21, "sara", "1", "Sara", 2, 1, "", "", "", Date.Today, Date.Today, 1, "", 1, 0, 1, 1)
        ' Permission row for user 21. Among the checks below it must leave btn_OpenCash hidden.
        ' Its other arguments are not relied on here.
        UserData.AddUserPermission(21, "", "", "", "", "10", "", False, "", False, False, False, False, True, True, "", False, False, False, "", False,
                                   "", False, "", False, "", False, False, False, "", False, False, False, False, False, False, False, False, False,
                                   "", False, "", False, False, False, 0, False, False, False, False, "", "0", 1, 1, False)
        ' Subcategory 92 is visible (IsVisible 1). This is what lets its group button appear in
        ' groupItemPNL under the key "92".
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsVisible, IsCombo, CompID, BranchID) VALUES (92, N'Drinks', N'Drinks', 1, 1, 0, 1, 1)")
        ' Item 9201 in group 92: P_Price1 5, cost 2, stock 10. Two units are sold below, so the
        ' stock must end at 10 - 2 = 8 and the sale total at 5 + 5 = 10.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9201', N'9201', N'Sage', N'Sage', 92, 1, 1, 1, 5, 2, 10, 1, 1, 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              ' Goes through POSBuissnes.User rather than UserData, the path the
                              ' login uses, so Load reads the rights saved for user 21.
                              frm.dtCashier = POSBuissnes.User.GetUserInformations_ByIDAndPassword(21, "1", 1, 1).Tables(0)
                              frm.Show()
                              ' The cashier combo shows the name from the dtCashier row, not the
                              ' login name.
                              Assert.Equal("Sara", frm.cmbCashier.Text)
                              Assert.False(frm.btn_OpenCash.Visible)
                              ' Group buttons are keyed by their Sub_Cat_ID as text, which is how
                              ' the test finds the button for group 92.
                              Assert.True(frm.groupItemPNL.Controls.ContainsKey("92"))
                              frm.tbBarCode.Text = "9201"
                              ' AddProductToGVByBarcode reads the barcode from tbBarCode. It is
                              ' called directly with False instead of simulating the Enter key.
                              frm.AddProductToGVByBarcode(False)
                              Assert.Equal(1, frm.nformationOFOrdersGV.Rows.Count)
                              Assert.Equal("Sage", frm.nformationOFOrdersGV.Rows(0).Cells("Col_Column1").Value)
                              ' Col_Column2 carries the unit price taken from P_Price1, 5 here.
                              Assert.Equal(5.0, CDbl(frm.nformationOFOrdersGV.Rows(0).Cells("Col_Column2").Value))
                              ' The subtotal label is formatted to three decimals with a " JD"
                              ' suffix: 5 becomes "5.000 JD".
                              Assert.Equal("5.000 JD", frm.lblSubTotal.Text)
                              ' The same item again from its group's button.
                              CType(frm.groupItemPNL.Controls("92"), Button).PerformClick()
                              ' Item buttons inside a group panel are named "btn" plus the
                              ' barcode. The same item tapped again raises the subtotal from 5.000
                              ' to 10.000, checked next.
                              CType(frm.itemOfGroupPNL.Controls("btn9201"), Button).PerformClick()
                              Assert.Equal("10.000 JD", frm.lblSubTotal.Text)
                              ' Registered before TOTAL is pressed: when frmPayment2 opens, the
                              ' handler presses BtnCash and then btnDone, so the sale is paid in
                              ' cash.
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                              ' After a completed payment the order grid is empty again, ready for
                              ' the next sale.
                              frm.btn_Total.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                          End Using
                      End Sub)
        ' Quantity times price summed over the item's saved lines gives 10 whether the two taps
        ' were stored as one line of 2 or two lines of 1.
        Assert.Equal(10.0, CDbl(db.Scalar("SELECT SUM(Qty * Sell_Price) FROM SlaveInv WHERE Ptoducts_Desc = N'Sage'")))
        ' Stock drops by the two units sold: 10 - 2 = 8.
        Assert.Equal(8.0, CDbl(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_Barcode = N'9201'")))
    End Sub

    ' During a store-wide sale an item without an offer of its own is tapped (at its second
    ' price), then an item whose own offer sells one unit for 2: that item comes at 2.
    <Fact>
    Public Sub ItemsOwnOfferPricesItAfterASaleItem()
        ' Group 97 is visible, so its button is keyed "97" in groupItemPNL.
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsVisible, IsCombo, CompID, BranchID) VALUES (97, N'Bakery', N'Bakery', 1, 1, 0, 1, 1)")
        ' Bread: P_Price1 4, P_Price2 3, and no offer row. The assertion expects 3, the second
        ' price.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Price2, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9701', N'9701', N'Bread', N'Bread', 97, 1, 1, 1, 4, 3, 1, 10, 1, 1, 1, 1)")
        ' Bun: P_Price1 5, P_Price2 4.5. Its offer below must win over both prices.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Price2, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9702', N'9702', N'Bun', N'Bun', 97, 1, 1, 1, 5, 4.5, 1, 10, 1, 1, 1, 1)")
        ' During a sale the item panel lays out its buttons by the items per line of the settings.
        Dim perLine = modGame.NoOfItemsPerLine
        ' The previous value was saved in perLine and is put back in Finally. The module field is
        ' shared by every test in the process.
        modGame.NoOfItemsPerLine = 5
        Try
            ' The sale's one line is the bun's own offer.
            db.Scalar("INSERT INTO Offer (Offer_Id, Offer_Name_A, Offer_Name_E, Offer_Period_M_Frome, Offer_Period_M_To, Effective, CompID, BranchID) VALUES (971, N'Sale', N'Sale', DATEADD(day, -1, GETDATE()), DATEADD(day, 1, GETDATE()), 0, 1, 1)")
            ' Offer line for the bun: OfferQty 1 at OfferPrice 2 with ActiveOfferPrice 1. The
            ' offer header's window, from one day before GETDATE to one day after, keeps it
            ' current whenever the test runs.
            db.Scalar("INSERT INTO OffersDetails (OfferNo, ItemNo, ActiveOfferPrice, ChoseItems, OfferQty, OfferPrice, CompID, BranchID) VALUES (971, N'9702', 1, 1, 1, 2, 1, 1)")
            Screens.OnSta(Sub()
                              Using frm As New frmFrontOffice
                                  frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                                  frm.Show()
                                  ' Opens group 97 so its item buttons are filled into
                                  ' itemOfGroupPNL before they are looked up by name.
                                  CType(frm.groupItemPNL.Controls("97"), Button).PerformClick()
                                  CType(frm.itemOfGroupPNL.Controls("btn9701"), Button).PerformClick()
                                  ' The order matters: the bun is tapped after the sale-priced
                                  ' bread, so its offer price must not be replaced by the bread's
                                  ' pricing.
                                  CType(frm.itemOfGroupPNL.Controls("btn9702"), Button).PerformClick()
                                  ' Looks up a line's price by item name. Single throws if the
                                  ' name is on no row or on more than one, so a duplicated line
                                  ' also fails the test.
                                  Dim price = Function(name As String) CDbl(frm.nformationOFOrdersGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Col_Column1").Value) = name).Cells("Col_Column2").Value)
                                  ' Bread comes at P_Price2 = 3, not P_Price1 = 4.
                                  Assert.Equal(3.0, price("Bread"))
                                  ' Bun comes at OfferPrice 2, not 4.5 or 5.
                                  Assert.Equal(2.0, price("Bun"))
                              End Using
                          End Sub)
        Finally
            ' Offer lines are removed before their offer header. Running in Finally keeps offer
            ' 971 from pricing items in later tests even if an assertion failed.
            db.Scalar("DELETE FROM OffersDetails WHERE OfferNo = 971")
            db.Scalar("DELETE FROM Offer WHERE Offer_Id = 971")
            ' Restores the items-per-line setting saved before the Try.
            modGame.NoOfItemsPerLine = perLine
        End Try
    End Sub

    ' Two items on three-for offers are scanned, the first one's line is clicked and "*5" typed:
    ' that line takes 5 and the other line keeps its 1.
    <Fact>
    Public Sub QuantityTypedForALineLeavesTheOtherOfferLine()
        ' Jam at 4 and, next, honey at 6, both in group 1 with stock 20. Each is scanned once, so
        ' each starts at quantity 1.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9801', N'9801', N'Jam', N'Jam', 1, 1, 1, 1, 4, 1, 20, 1, 1, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9802', N'9802', N'Honey', N'Honey', 1, 1, 1, 1, 6, 1, 20, 1, 1, 1, 1)")
        Try
            ' Offer 981 runs from one day before GETDATE to one day after, so it is current at run
            ' time.
            db.Scalar("INSERT INTO Offer (Offer_Id, Offer_Name_A, Offer_Name_E, Offer_Period_M_Frome, Offer_Period_M_To, Effective, CompID, BranchID) VALUES (981, N'Three for', N'Three for', DATEADD(day, -1, GETDATE()), DATEADD(day, 1, GETDATE()), 0, 1, 1)")
            ' Both items are on the offer with OfferQty 3 (OfferPrice 10 for jam, 15 for honey).
            ' Two offer lines are therefore in the grid when the quantity is typed.
            db.Scalar("INSERT INTO OffersDetails (OfferNo, ItemNo, ActiveOfferPrice, ChoseItems, OfferQty, OfferPrice, CompID, BranchID) VALUES (981, N'9801', 0, 1, 3, 10, 1, 1), (981, N'9802', 0, 1, 3, 15, 1, 1)")
            Screens.OnSta(Sub()
                              Using frm As New frmFrontOffice
                                  frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                                  frm.Show()
                                  ' Scans jam first and honey second, so honey's line is the most
                                  ' recent one added.
                                  For Each code In {"9801", "9802"}
                                      frm.tbBarCode.Text = code
                                      frm.AddProductToGVByBarcode(False)
                                  Next
                                  Dim grid = frm.nformationOFOrdersGV
                                  ' Finds jam's row by name. Its index may not be 0 if the grid
                                  ' orders lines differently.
                                  Dim jam = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Col_Column1").Value) = "Jam").Index
                                  ' Making jam's row current gives the private click handler the
                                  ' same current row a real click would.
                                  grid.CurrentCell = grid.Rows(jam).Cells("Col_Column1")
                                  ' Calls the grid's private CellMouseClick handler with a single
                                  ' left click on jam's Col_Column1 cell, so the screen records
                                  ' which line is selected.
                                  Screens.CallPrivate(frm, "nformationOFOrdersGV_CellMouseClick", grid, New DataGridViewCellMouseEventArgs(grid.Columns("Col_Column1").Index, jam, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                                  ' A barcode of "*5" is the quantity entry for the selected line,
                                  ' not an item code.
                                  frm.tbBarCode.Text = "*5"
                                  frm.AddProductToGVByBarcode(False)
                                  Dim qty = Function(name As String) CDbl(grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("Col_Column1").Value) = name).Cells("Col_Qty").Value)
                                  ' Jam, the clicked line, takes 5.
                                  Assert.Equal(5.0, qty("Jam"))
                                  ' Honey, the last line added, keeps its 1. This shows the
                                  ' quantity went to the clicked line and not the latest one.
                                  Assert.Equal(1.0, qty("Honey"))
                              End Using
                          End Sub)
        Finally
            ' Offer lines before the header, in Finally, as for offer 971 above.
            db.Scalar("DELETE FROM OffersDetails WHERE OfferNo = 981")
            db.Scalar("DELETE FROM Offer WHERE Offer_Id = 981")
        End Try
    End Sub

    ' A new item (no stock, lowest stock 1) is scanned with quantity 1, its quantity cell clicked
    ' as the admin (who may give samples) and 2 typed, and paid in cash: the invoice, printed after
    ' the save as the point's settings say (the wizard's "print invoice now"), reaches the spool.
    <Fact>
    Public Sub NewItemSoldIsPrintedOnItsReceipt()
        ' Mint tea, barcode 9471: price 3.25, stock 0, P_Min_Qnty 1, so the item is sold below its
        ' lowest stock.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_Min_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9471', N'9471', N'Mint tea', N'Mint tea', 1, 1, 1, 1, 3.25, 1, 0, 1, 1, 1, 1, 1)")
        ' Turns on two SettingsProgram rows before the settings are read back by
        ' FillSettingsOfProgram below.
        db.Scalar("UPDATE SettingsProgram SET Status = '1' WHERE ID IN (13, 132)")
        ' Eighty-seven ByRef sinks for the settings call. The string arguments share one variable.
        ' None of the outputs is read afterwards.
        Dim v(86) As Object, text As String = ""
        ' Company and branch 1 are put on the user module ahead of the settings read that follows.
        POSBuissnes.User._CompID = 1
        POSBuissnes.User._BranchID = 1
        ' Loads the program settings after the UPDATE above, so the screen opened next runs with
        ' those two rows on.
        POSBuissnes.User.FillSettingsOfProgram(v(0), text, v(2), v(3), v(4), v(5), v(6), v(7), v(8), v(9), v(10), text, v(12), v(13), v(14), v(15), v(16), v(17), v(18), v(19),
            v(20), v(21), v(22), v(23), v(24), v(25), v(26), v(27), v(28), v(29), v(30), v(31), v(32), v(33), v(34), v(35), v(36), v(37), v(38), v(39),
            v(40), v(41), v(42), v(43), v(44), v(45), v(46), v(47), v(48), v(49), v(50), v(51), v(52), v(53), v(54), v(55), v(56), v(57), v(58), v(59),
            v(60), v(61), v(62), v(63), v(64), v(65), v(66), v(67), v(68), v(69), v(70), v(71), v(72), v(73), v(74), v(75), v(76), v(77), v(78), v(79),
            v(80), v(81), v(82), v(83), v(84), v(85), text)
        ' The folder the test later polls for the printed receipt and then reads.
        Dim spool = NewSpool()
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              frm.tbBarCode.Text = "9471"
                              frm.AddProductToGVByBarcode(False)
                              ' A scanned item starts at quantity 1, and 1 × 3.25 shows as "3.250
                              ' JD" next.
                              Assert.Equal(1.0, CDbl(frm.nformationOFOrdersGV.Rows(0).Cells("Col_Qty").Value))
                              Assert.Equal("3.250 JD", frm.lblSubTotal.Text)
                              ' Registered before the click that opens it: the keypad gets button2
                              ' then done, which types a quantity of 2.
                              Screens.WhenOpen(Of frm_Keypad)(Sub(k) Screens.Press(k, "button2", "done"))
                              ' A click on row 0's Col_Qty cell is what brings up the quantity
                              ' keypad for that line.
                              Screens.CallPrivate(frm, "nformationOFOrdersGV_CellMouseClick", frm.nformationOFOrdersGV, New DataGridViewCellMouseEventArgs(frm.Col_Qty.Index, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                              ' The new quantity reprices the line: 2 × 3.25 = 6.5, shown as
                              ' "6.500 JD".
                              Assert.Equal("6.500 JD", frm.lblSubTotal.Text)
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                              ' TOTAL opens the payment window that the handler above pays in
                              ' cash, saving the sale.
                              frm.btn_Total.PerformClick()
                              ' The receipt can reach the spool after btn_Total returns. The loop
                              ' waits up to 20 seconds, pumping messages with DoEvents, until the
                              ' folder exists and holds a file.
                              Dim wait = Date.Now.AddSeconds(20)
                              While (Not Directory.Exists(spool) OrElse Directory.GetFiles(spool).Length = 0) AndAlso Date.Now < wait
                                  Application.DoEvents()
                              End While
                          End Using
                      End Sub)
        ' Single fails if the spool holds no file or more than one, so exactly one printout is
        ' expected.
        Dim receipt = File.ReadAllText(Directory.GetFiles(spool).Single())
        ' The receipt line carries price, quantity and amount: 3.25, 2 and 3.25 × 2 = 6.5.
        Assert.Contains("| 3.25 | 2 | 6.5 |", receipt)
        Assert.Contains("Mint tea", receipt)
    End Sub

    ' An order held on a table picked from the free tables comes back from the held tables and is
    ' paid in cash: the invoice is saved and the table is free again.
    <Fact>
    Public Sub OrderHeldOnATableIsRecalledAndPaid()
        ' Writes "0" into water.txt in the working folder before the sales screen opens.
        File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        ' The company and branch of the held lines, as the login sets them.
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        ' Set before the screen is created, together with r_CompID above.
        POSBuissnes.PrintCrystalReport.r_BranchID = 1
        ' Group 94 is visible, for the grill item below.
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsVisible, IsCombo, CompID, BranchID) VALUES (94, N'Grill', N'Grill', 1, 1, 0, 1, 1)")
        ' Kofta at 7 with stock 10. One unit is held, recalled and paid, so the saved total is 7.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9401', N'9401', N'Kofta', N'Kofta', 94, 1, 1, 1, 7, 3, 10, 1, 1, 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              frm.tbBarCode.Text = "9401"
                              frm.AddProductToGVByBarcode(False)
                              ' Registered before the first Hold press: the table picker clicks
                              ' the button in flpHoldTables whose Tag is 7. First throws if table
                              ' 7 is not offered as free.
                              Screens.WhenOpen(Of frm_HoldTablesInsert)(Sub(p) p.flpHoldTables.Controls.OfType(Of Button).First(Function(b) CInt(b.Tag) = 7).PerformClick())
                              ' With a line in the grid, Hold puts the order on the picked table
                              ' and empties the grid, checked next.
                              frm.btn_Hold.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                              ' The second Hold, with an empty grid, brings up the held-tables
                              ' list. The handler presses its "H7" button, table 7.
                              Screens.WhenOpen(Of frm_HoldTablesRetrieval)(Sub(r) Screens.Press(r, "H7"))
                              frm.btn_Hold.PerformClick()
                              ' The recalled order is back in the grid with its kofta line.
                              Assert.Equal("Kofta", frm.nformationOFOrdersGV.Rows(0).Cells("Col_Column1").Value)
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                              frm.btn_Total.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                          End Using
                      End Sub)
        ' One kofta at 7: 1 × 7 = 7 saved for the invoice.
        Assert.Equal(7.0, CDbl(db.Scalar("SELECT SUM(Qty * Sell_Price) FROM SlaveInv WHERE Ptoducts_Desc = N'Kofta'")))
        ' After payment, table 7's Hold_Status is false again, so the table is free.
        Assert.False(CBool(db.Scalar("SELECT Hold_Status FROM Hold_Table WHERE Hold_Number = 7")))
    End Sub

    ' The sales screen's close cash (GetCashBox, then printZcash) on one frmReceiptCash: a sale of
    ' 32.50 paid in cash raises the cash to hand over by 32.50 and is on the day's Z report.
    <Fact>
    Public Sub CloseCashCountsTheCashTakenAndPrintsTheZReport()
        ' Lemonade at 32.5. One cash sale must raise the drawer total by exactly that much.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9481', N'9481', N'Lemonade', N'Lemonade', 1, 32.5, 1, 1, 1)")
        ' spool receives the Z report written by printZcash. before and after are read from inside
        ' the form delegate.
        Dim spool = NewSpool(), before As Double, after As Double
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              ' Drawer total before the sale, taken from the screen's own private
                              ' GetCashBox through CashBox.
                              before = CashBox(frm)
                              frm.tbBarCode.Text = "9481"
                              frm.AddProductToGVByBarcode(False)
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                              frm.btn_Total.PerformClick()
                              ' Drawer total after the cash sale has been saved.
                              after = CashBox(frm)
                              ' The variables module is reached by reflection. Its static
                              ' userFdate, userTdate, userFtime and userTtime fields supply the
                              ' period that printZcash reports on.
                              Dim day = GetType(frmFrontOffice).Assembly.GetType("QuaneTec.variables")
                              ' printZcash is private, so it is invoked through
                              ' Screens.CallPrivate with the period read above and company and
                              ' branch 1.
                              Screens.CallPrivate(frm, "printZcash", day.GetField("userFdate").GetValue(Nothing), day.GetField("userTdate").GetValue(Nothing),
                                                  day.GetField("userFtime").GetValue(Nothing), day.GetField("userTtime").GetValue(Nothing), 1, 1)
                          End Using
                      End Sub)
        ' Compared to two decimal places, so rounding in the totals does not fail the check:
        ' before + 32.5 = after.
        Assert.Equal(before + 32.5, after, 2)
        ' The Z report is the single spool file whose name contains "SelesZByDayAr2". Single fails
        ' if none or several were written.
        Dim z = File.ReadAllText(Directory.GetFiles(spool, "*SelesZByDayAr2*").Single())
        ' The sale's 32.5 appears as a cell of the report.
        Assert.Contains("| 32.5 |", z)
    End Sub

    ' A return of part of a cash sale, through the payment screen's returns button behind the return
    ' password, takes its value off the close cash's drawer total and is on the day's Z report.
    <Fact>
    Public Sub CloseCashTakesOffTheReturns()
        ' Mint tea, barcode 9482, at 4.5. Its return must take 4.5 off the drawer total.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9482', N'9482', N'Mint tea', N'Mint tea', 1, 4.5, 1, 1, 1)")
        ' Gives user 1 the return password 45, which the keypad below enters. It is reset to empty
        ' after the delegate.
        db.Scalar("UPDATE UserPremissions SET ReturnProduct_Password = N'45' WHERE User_ID = 1")
        Dim spool = NewSpool(), before As Double, after As Double
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              before = CashBox(frm)
                              frm.tbBarCode.Text = "9482"
                              frm.AddProductToGVByBarcode(False)
                              ' On the payment screen the returns button is pressed instead of a
                              ' payment. The password handler is registered first, since the
                              ' returns button is what brings the password keypad up.
                              Screens.WhenOpen(Of frmPayment2)(Sub(p)
                                                                   ' button4, button5 and done type the password 45 set
                                                                   ' above.
                                                                   Screens.WhenOpen(Of frm_Password)(Sub(k) Screens.Press(k, "button4", "button5", "done"))
                                                                   Screens.Press(p, "btn_ReturnsProduct")
                                                               End Sub)
                              frm.btn_Total.PerformClick()
                              ' Drawer total after the return is saved.
                              after = CashBox(frm)
                              Dim day = GetType(frmFrontOffice).Assembly.GetType("QuaneTec.variables")
                              ' Same private Z-report call and period fields as in the close-cash
                              ' test above.
                              Screens.CallPrivate(frm, "printZcash", day.GetField("userFdate").GetValue(Nothing), day.GetField("userTdate").GetValue(Nothing),
                                                  day.GetField("userFtime").GetValue(Nothing), day.GetField("userTtime").GetValue(Nothing), 1, 1)
                          End Using
                      End Sub)
        ' Clears the return password again. This step sits outside a Finally, so it only runs if
        ' the form delegate did not throw.
        db.Scalar("UPDATE UserPremissions SET ReturnProduct_Password = N'' WHERE User_ID = 1")
        ' The return lowers the drawer by its value: before - 4.5 = after.
        Assert.Equal(before - 4.5, after, 2)
        Dim z = File.ReadAllText(Directory.GetFiles(spool, "*SelesZByDayAr2*").Single())
        ' The report's return total must start with a digit from 1 to 9, so a zero return value
        ' fails.
        Assert.Matches("lblTotalReturnValue = [1-9]", z)
    End Sub

    ' The settings' return button loads a sale behind the return password; a line ticked in the
    ' return column is returned with a reference to that sale.
    <Fact>
    Public Sub ReturnOfALinePickedFromTheSale()
        ' Ayran at 3, sold once and then returned through the settings screen.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9483', N'9483', N'Ayran', N'Ayran', 1, 3, 1, 1, 1)")
        ' Return password 45 for user 1, reset after the delegate.
        db.Scalar("UPDATE UserPremissions SET ReturnProduct_Password = N'45' WHERE User_ID = 1")
        ' Sets the variables module's static User_ID to 1 by reflection, so the return flow runs
        ' for user 1.
        GetType(frmFrontOffice).Assembly.GetType("QuaneTec.variables").GetField("User_ID").SetValue(Nothing, 1)
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              frm.tbBarCode.Text = "9483"
                              frm.AddProductToGVByBarcode(False)
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                              frm.btn_Total.PerformClick()
                              ' The invoice number of the sale just made, the highest Inv_No
                              ' carrying this barcode.
                              Dim sale = CInt(db.Scalar("SELECT MAX(Inv_No) FROM SlaveInv WHERE Item_Barcode = N'9483'"))
                              ' The handlers are chained in the order the windows open. Settings
                              ' presses btn_RetInv, which asks for the password. The password
                              ' handler registers the invoice-list handler before typing 45, and
                              ' that handler picks the sale.
                              Screens.WhenOpen(Of frm_Settings)(Sub(s)
                                                                    Screens.WhenOpen(Of frm_Password)(Sub(k)
                                                                                                          Screens.WhenOpen(Of frm_AllInvoiceOfTheSevenDays)(Sub(a) PickSale(a, sale))
                                                                                                          Screens.Press(k, "button4", "button5", "done")
                                                                                                      End Sub)
                                                                    Screens.Press(s, "btn_RetInv")
                                                                End Sub)
                              ' Opens the settings through the private click handler of
                              ' btn_Settings, starting the chain above.
                              Screens.CallPrivate(frm, "btnSettings_Click", frm.btn_Settings, EventArgs.Empty)
                              ' A click on column index 25 of row 0, the return column of the
                              ' loaded sale's line, ticks that line for return.
                              Screens.CallPrivate(frm, "nformationOFOrdersGV_CellMouseClick", frm.nformationOFOrdersGV, New DataGridViewCellMouseEventArgs(25, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                              ' TOTAL saves the ticked line as a return referring to the loaded
                              ' sale.
                              frm.btn_Total.PerformClick()
                          End Using
                      End Sub)
        ' Clears the return password, outside a Finally as in the test above.
        db.Scalar("UPDATE UserPremissions SET ReturnProduct_Password = N'' WHERE User_ID = 1")
        ' One unit of ayran is returned: the single line of the sale, quantity 1.
        Assert.Equal(1.0, CDbl(db.Scalar("SELECT SUM(Qty) FROM SlaveReturnsProduct WHERE Item_Barcode = N'9483'")))
    End Sub

    ' The return's invoice list (newest first) sorted by its invoice column, oldest first: the row
    ' clicked is the invoice taken.
    <Fact>
    Public Sub SortedReturnListTakesTheClickedInvoice()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9484', N'9484', N'Lemonade', N'Lemonade', 1, 4, 1, 1, 1)")
        ' Starts with two different values, so the final Equal only passes if both are overwritten
        ' inside the delegate.
        Dim shown = -1, taken = -2
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              ' Two separate cash sales of lemonade, so the invoice list holds at
                              ' least two invoices with this item.
                              For sale = 1 To 2
                                  frm.tbBarCode.Text = "9484"
                                  frm.AddProductToGVByBarcode(False)
                                  Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                                  frm.btn_Total.PerformClick()
                              Next
                          End Using
                          ' Both report filters are emptied before the list is created, so values
                          ' left by earlier tests do not narrow it.
                          POSBuissnes.SalesReportMaker.CustInfo = ""
                          POSBuissnes.SalesReportMaker.BarcodeInfo = ""
                          Using list As New frm_AllInvoiceOfTheSevenDays
                              list.Show()
                              Dim grid = list.gvAllMasterInvoice
                              ' Sorting by Col_InvoiceNo ascending puts the oldest invoice in row
                              ' 0, while the list's default order puts the newest first.
                              grid.Sort(grid.Columns("Col_InvoiceNo"), System.ComponentModel.ListSortDirection.Ascending)
                              ' The invoice number the user sees in the clicked row after sorting.
                              shown = CInt(grid.Rows(0).Cells("Col_InvoiceNo").Value)
                              ' A DataGridView refuses an invisible cell as CurrentCell, so the
                              ' first visible cell of row 0 is used.
                              grid.CurrentCell = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                              ' Calls the private CellClick handler for row 0, the sorted row,
                              ' with column 0.
                              Screens.CallPrivate(list, "gvAllMasterInvoice_CellClick", grid, New DataGridViewCellEventArgs(0, 0))
                              Screens.Press(list, "btn_SelectedRetInvoice")
                              ' The invoice the list hands back after btn_SelectedRetInvoice.
                              taken = list.SelectedInvoice
                          End Using
                      End Sub)
        ' The row shown first after sorting is not the newest invoice. If the click were resolved
        ' against the unsorted order, it would take the newest one instead.
        Assert.NotEqual(CInt(db.Scalar("SELECT MAX(Inv_No) FROM SlaveInv WHERE Item_Barcode = N'9484'")), shown)
        ' The invoice taken is the one shown in the clicked row.
        Assert.Equal(shown, taken)
    End Sub

    ' The sale's row of the return's invoice list, clicked and taken.
    Private Shared Sub PickSale(ByVal list As frm_AllInvoiceOfTheSevenDays, ByVal sale As Integer)
        ' Finds the sale's row through its bound DataRowView's Invoice_No, which works whatever
        ' order the grid is sorted in. First throws if the sale is missing from the list.
        Dim row = list.gvAllMasterInvoice.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(CType(r.DataBoundItem, DataRowView)("Invoice_No")) = sale)
        ' The first visible cell, as in the sorted-list test, since a hidden cell cannot be made
        ' current.
        list.gvAllMasterInvoice.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        ' Selects the row through the private CellClick handler with that row's index.
        Screens.CallPrivate(list, "gvAllMasterInvoice_CellClick", list.gvAllMasterInvoice, New DataGridViewCellEventArgs(0, row.Index))
        Screens.Press(list, "btn_SelectedRetInvoice")
    End Sub

    ' A customer numbered as the customer card numbers a new one buys on credit: the invoice is
    ' booked to that customer, not to the cash customer (the save books customer 2 as 1), and
    ' the close cash's drawer total does not count it. The next sale starts with the cash
    ' customer; a payment window closed without paying keeps the sale and its customer for the
    ' next TOTAL.
    <Fact>
    Public Sub CreditSaleIsBookedToTheCustomer()
        ' One past the highest customer id for company and branch 1, so the customer has a new
        ' number.
        Dim id = POSBuissnes.Customer.GetMaxCustID(1, 1) + 1
        ' The id is concatenated into the SQL. It is a computed integer.
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, Cust_Status_No, CompID, BranchID) VALUES (" & id & ", N'Credit Omar', 1, 1, 1, 1)")
        ' Falafel at 6, sold on credit to this customer.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9491', N'9491', N'Falafel', N'Falafel', 1, 6, 1, 1, 1)")
        ' nextIndex and keptValue start at values the assertions reject, so they must be set
        ' inside the delegate.
        Dim before As Double, after As Double, nextIndex = -1, keptValue As Object = Nothing
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              ' Drawer total before the credit sale.
                              before = CashBox(frm)
                              ' Books the first sale to the new customer before the item is
                              ' scanned.
                              frm.cmdCustumerName.SelectedValue = id
                              frm.tbBarCode.Text = "9491"
                              frm.AddProductToGVByBarcode(False)
                              Screens.WhenOpen(Of frmPayment2)(Sub(p)
                                                                   ' Ticking CB_Credit and pressing btnDone pays on
                                                                   ' credit, with no cash button.
                                                                   Screens.Find(Of CheckBox)(p, "CB_Credit").Checked = True
                                                                   Screens.Press(p, "btnDone")
                                                               End Sub)
                              frm.btn_Total.PerformClick()
                              ' A credit sale must leave this total unchanged, asserted as before
                              ' == after.
                              after = CashBox(frm)
                              ' After the save the customer combo must be back at index 0, the
                              ' cash customer.
                              nextIndex = frm.cmdCustumerName.SelectedIndex
                              frm.cmdCustumerName.SelectedValue = id
                              frm.tbBarCode.Text = "9491"
                              frm.AddProductToGVByBarcode(False)
                              ' The second sale's payment window is closed without paying.
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) p.Close())
                              frm.btn_Total.PerformClick()
                              ' The customer still selected after the closed payment, expected to
                              ' be the new customer again.
                              keptValue = frm.cmdCustumerName.SelectedValue
                              ' Third TOTAL: the kept sale is now paid on credit.
                              Screens.WhenOpen(Of frmPayment2)(Sub(p)
                                                                   Screens.Find(Of CheckBox)(p, "CB_Credit").Checked = True
                                                                   Screens.Press(p, "btnDone")
                                                               End Sub)
                              frm.btn_Total.PerformClick()
                          End Using
                      End Sub)
        ' Credit sales add nothing to the drawer total (compared to two decimals).
        Assert.Equal(before, after, 2)
        ' Index 0 is the cash customer the next sale starts with.
        Assert.Equal(0, nextIndex)
        Assert.Equal(id, CInt(keptValue))
        ' Counts the invoices joined to falafel lines, then those booked to the new id, as "count
        ' sum". "2 2" means two saved sales, both booked to the customer. The closed payment added
        ' none.
        Assert.Equal("2 2", db.Scalar("SELECT CAST(COUNT(*) AS nvarchar) + N' ' + CAST(SUM(CASE WHEN m.Customer_No = " & id & " THEN 1 ELSE 0 END) AS nvarchar) FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No WHERE s.Item_Barcode = N'9491'"))
    End Sub

    ' Shown as its dialog, as the main window's Invoice button shows it, and made the active window
    ' as a window manager makes it, the sales screen takes a customer (which runs the discount
    ' keypad's auto-confirm before the keypad is made active) and scans an item: no keypad stays
    ' open in between.
    <Fact>
    Public Sub CustomerChosenOnTheActiveSalesDialogLeavesNoKeypadOpen()
        ' Customer 3601, chosen on the active sales dialog.
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, Cust_Status_No, CompID, BranchID) VALUES (3601, N'Keypad 3601', 1, 1, 1, 1)")
        ' Anise at 2, scanned after the customer is chosen.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9361', N'9361', N'Anise', N'Anise', 1, 2, 1, 1, 1)")
        ' stuck counts keypads found open by the timer. lines is the grid's row count after the
        ' scan.
        Dim stuck As Integer, lines As Integer
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              ' A keypad still open after 3 s is counted and cancelled.
                              Dim watch As New Windows.Forms.Timer With {.Interval = 3000, .Enabled = True}
                              ' Every frm_Discount still open at a tick is counted and cancelled,
                              ' so a leftover keypad neither blocks the dialog nor passes
                              ' unnoticed.
                              AddHandler watch.Tick, Sub() Application.OpenForms.OfType(Of frm_Discount)().ToList().ForEach(Sub(k)
                                                                                                                          stuck += 1
                                                                                                                          k.DialogResult = DialogResult.Cancel
                                                                                                                      End Sub)
                              ' Runs once the sales screen is up as a dialog. It marks the window
                              ' active as a window manager would, then chooses the customer and
                              ' scans the item.
                              Screens.WhenOpen(Of frmFrontOffice)(Sub(f)
                                                                      MarkActive(f.Handle)
                                                                      f.cmdCustumerName.SelectedValue = 3601
                                                                      f.tbBarCode.Text = "9361"
                                                                      f.AddProductToGVByBarcode(False)
                                                                      ' Row count read before the screen is closed.
                                                                      lines = f.nformationOFOrdersGV.Rows.Count
                                                                      ' Clears the active-window mark so it does not point
                                                                      ' at a closed window.
                                                                      MarkActive(IntPtr.Zero)
                                                                      f.Close()
                                                                  End Sub)
                              ' Blocks until the handler above closes the form.
                              frm.ShowDialog()
                              ' Stops and frees the timer once the dialog has returned.
                              watch.Dispose()
                          End Using
                      End Sub)
        ' No keypad was found open at any tick.
        Assert.Equal(0, stuck)
        Assert.Equal(1, lines)
    End Sub

    ' With points worth 0.1 (the points tab's value), a sale of 2.000 paid by the points of the
    ' card typed on the payment screen takes 20 points off the card's 50.
    <Fact>
    Public Sub PointsPayASaleAtThePointsTabsValue()
        ' Customer 3602 holds points card 360250.
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, Cust_Status_No, PointsCard, CityID, RegionID, CompID, BranchID) VALUES (3602, N'Points 3602', 1, 1, N'360250', 1, 1, 1, 1)")
        ' The card starts with 50 points.
        db.Scalar("INSERT INTO PointCard (PointCardNo, TotalOfPoint) VALUES (N'360250', 50)")
        ' Sumac at 2, the sale that the points pay.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9362', N'9362', N'Sumac', N'Sumac', 1, 2, 1, 1, 1)")
        ' The company and branch that the card is looked up in, as the login sets them.
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        ' Set before the screen opens, together with r_CompID above.
        POSBuissnes.PrintCrystalReport.r_BranchID = 1
        ' PointValue is saved, set to "0.1" for this sale, and restored in Finally.
        Dim before = modGame.PointValue
        modGame.PointValue = "0.1"
        Try
            Screens.OnSta(Sub()
                              Using frm As New frmFrontOffice
                                  frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                                  frm.Show()
                                  frm.tbBarCode.Text = "9362"
                                  frm.AddProductToGVByBarcode(False)
                                  Screens.WhenOpen(Of frmPayment2)(Sub(p)
                                                                       ' The card number is typed on the payment screen.
                                                                       ' The private KeyPress handler is then called with
                                                                       ' Enter (character 13) to look the card up.
                                                                       Dim card = Screens.Find(Of TextBox)(p, "txtCustomerCard")
                                                                       card.Text = "360250"
                                                                       Screens.CallPrivate(p, "txtCustomerCard_KeyPress", card, New KeyPressEventArgs(ChrW(Keys.Enter)))
                                                                       ' Pays the sale by the card's points.
                                                                       Screens.Find(Of CheckBox)(p, "CB_PayPoint").Checked = True
                                                                       Screens.Press(p, "btnDone")
                                                                   End Sub)
                                  frm.btn_Total.PerformClick()
                              End Using
                          End Sub)
        Finally
            ' Puts back the point value saved before the Try.
            modGame.PointValue = before
        End Try
        ' A sale of 2 at 0.1 per point costs 2 / 0.1 = 20 points, leaving 50 - 20 = 30.
        Assert.Equal(30.0, CDbl(db.Scalar("SELECT TotalOfPoint FROM PointCard WHERE PointCardNo = N'360250'")))
    End Sub

    ' The window that a window manager marks active (the root window's _NET_ACTIVE_WINDOW, which
    ' Mono reads as Form.ActiveForm); Xvfb runs none. Zero marks none.
    Private Shared Sub MarkActive(ByVal window As IntPtr)
        ' Mono's X11 backend type. Its private static fields give the display, the root window,
        ' the atom of _NET_ACTIVE_WINDOW and the lock around Xlib calls.
        Dim x11 = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        ' Reads a non-public static field of that type by name.
        Dim field = Function(n As String) x11.GetField(n, Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        ' Holds Mono's own Xlib lock, so this property change does not interleave with the
        ' toolkit's Xlib calls on the same display.
        SyncLock field("XlibLock")
            ' Replaces (mode 0) the root window's _NET_ACTIVE_WINDOW with one 32-bit item, the
            ' given window handle. With IntPtr.Zero no window is marked.
            XChangeProperty(CType(field("DisplayHandle"), IntPtr), CType(field("RootWindow"), IntPtr), CType(field("_NET_ACTIVE_WINDOW"), IntPtr), New IntPtr(33), 32, 0, window, 1)
            ' XSync flushes the request and waits until the server has handled it, so the property
            ' is in place before the caller goes on. False keeps queued events.
            XSync(CType(field("DisplayHandle"), IntPtr), False)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Xlib's XChangeProperty. data is passed ByRef so the single window value's address goes as
    ''' the data pointer.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XChangeProperty(display As IntPtr, w As IntPtr, prop As IntPtr, type As IntPtr, format As Integer, mode As Integer, ByRef data As IntPtr, n As Integer) As Integer
    End Function

    ''' <summary>
    ''' Xlib's XSync, used to make the property change take effect before returning.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XSync(display As IntPtr, discard As Boolean) As Integer
    End Function

    ' The point's open-cash password is not set on a new database: the drawer button opens the
    ' drawer at once, here through the cash printer (open-cash type 1).
    <Fact>
    Public Sub OpenCashWithNoPasswordOpensTheDrawer()
        ' Company and branch 1, with r_BranchID next, before the password and open-cash type are
        ' read.
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        POSBuissnes.PrintCrystalReport.r_BranchID = 1
        Dim game = GetType(frmFrontOffice).Assembly.GetType("QuaneTec.modGame")
        ' The module's open-cash password is loaded from the point's settings, not set empty by
        ' hand.
        game.GetField("sOpenCashPassword").SetValue(Nothing, POSBuissnes.programsettings.GetOpenCash(1))
        ' Open-cash type 1 sends the drawer through the cash printer. It is reset to 0 in Finally.
        game.GetField("OpenCashType").SetValue(Nothing, CShort(1))
        ' The drawer log is expected in this folder after the click.
        Dim spool = NewSpool()
        Try
            Screens.OnSta(Sub()
                              Using frm As New frmFrontOffice
                                  frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                                  frm.Show()
                                  ' With no password the drawer button opens the drawer at once,
                                  ' with no prompt handler registered.
                                  frm.btn_OpenCash.PerformClick()
                              End Using
                          End Sub)
        Finally
            ' Resets the open-cash type to 0 even if the click threw.
            game.GetField("OpenCashType").SetValue(Nothing, CShort(0))
        End Try
        ' The log in the spool folder records an OpenDrawer document.
        Assert.Contains("doc=OpenDrawer", File.ReadAllText(Path.Combine(spool, "cashdrawer.log")))
    End Sub

    ' The sales screen's buttons bring their forms' results to the sale: the item picked in the search
    ' by name is added, its serial ticked in the serial window is recorded with the invoice, the
    ' customer saved on the card is the sale's and the delivery time keyed on the payment's delay
    ' keypad is the sale's.
    <Fact>
    Public Sub ButtonsBringTheirFormsResultsToTheSale()
        ' Writes "1" into pos.txt in the working folder before the screen opens.
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsVisible, IsCombo, CompID, BranchID) VALUES (96, N'Dairy', N'Dairy', 1, 1, 0, 1, 1)")
        ' Labneh, barcode 9601, at 2 in visible group 96. It has the serial LB-7 below.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9601', N'9601', N'Labneh', N'Labneh', 96, 1, 1, 1, 2, 1, 10, 1, 1, 1, 1)")
        ' Customer 96, returned by the customer card below.
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, Cust_Status_No, CompID, BranchID, Register_Date) VALUES (96, N'Rana', 1, 1, 1, 1, GETDATE())")
        ' Serial LB-7 of item 9601 with Inv_No 0, not yet on any invoice.
        db.Scalar("INSERT INTO SerialMove (SerialNumberID, Inv_No, Vou_No, Rinv_no, Prodact, RVou_No) VALUES (N'LB-7', 0, 5, 0, N'9601', 0)")
        ' Delivery time read from the payment screen, asserted after the delegate.
        Dim time As String = ""
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              ' The search window returns item 9601 as if it had been picked and
                              ' saved, then closes.
                              Screens.WhenOpen(Of frm_SearchAboutItemByPartOfName)(Sub(f)
                                                                                      f.sBarcode = "9601"
                                                                                      f.isDoneAndSave = True
                                                                                      f.Close()
                                                                                  End Sub)
                              frm.btn_SearchAboutItemByName.PerformClick()
                              ' The picked item is added as the sale's first line.
                              Assert.Equal("Labneh", frm.nformationOFOrdersGV.Rows(0).Cells("Col_Column1").Value)
                              Screens.WhenOpen(Of Frm_InvSerial)(Sub(f)
                                                                     ' Ticks the first serial in the list and saves, so
                                                                     ' the serial goes with the sale.
                                                                     f.GV_Serial.Rows(0).Cells("SerialTran").Value = True
                                                                     Screens.Press(f, "Btn_Save")
                                                                 End Sub)
                              frm.btn_Serial.PerformClick()
                              Screens.WhenOpen(Of frm_Customer)(Sub(c)
                                                                    ' The customer card returns customer 96 as saved and
                                                                    ' closes, and the sale takes that customer.
                                                                    c.CustomerIDReturn = "96"
                                                                    c.isDoneAndSave = True
                                                                    c.Close()
                                                                End Sub)
                              frm.Btn_Customer.PerformClick()
                              Assert.Equal("Rana", frm.cmdCustumerName.Text)
                              Screens.WhenOpen(Of frmPayment2)(Sub(p)
                                                                   ' The delay keypad is handled inside the payment
                                                                   ' handler, since it opens from the payment screen's
                                                                   ' delay button. Tomorrow's date is set, then the
                                                                   ' keys 1, 2, 0, 0 and done type 1200.
                                                                   Screens.WhenOpen(Of Frm_DelaySplash)(Sub(d)
                                                                                                            d.dtpDriver.Value = Date.Today.AddDays(1)
                                                                                                            Screens.Press(d, "Button1", "button2", "Button0", "Button0", "done")
                                                                                                        End Sub)
                                                                   p.btn_DelaySplash.PerformClick()
                                                                   ' Drivertime is read before paying. The keyed 1200
                                                                   ' becomes "12:00".
                                                                   time = p.Drivertime
                                                                   Screens.Press(p, "BtnCash", "btnDone")
                                                               End Sub)
                              frm.btn_Total.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                          End Using
                      End Sub)
        Assert.Equal("12:00", time)
        ' LB-7 now carries the saved invoice's number (Inv_No > 0).
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM SerialMove WHERE SerialNumberID = N'LB-7' AND Inv_No > 0")))
    End Sub

    ' A sale in auto-repair mode needs the customer's car: the car picked in the car search with its
    ' odometer reading becomes the sale's car.
    <Fact>
    Public Sub CarPickedInTheCarSearchIsTheSalesCar()
        ' Car 5512 of customer 1 with odometer 1000. The search below enters 1200 as its current
        ' reading.
        db.Scalar("INSERT INTO CustomerCars (Cust_ID, Cust_CarNumber, CarOdometer, CreateDate, CompID, BranchID) VALUES (1, N'5512', N'1000', SYSDATETIME(), 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              ' The module's car number is emptied before the check so a value
                              ' left by another test cannot pass it. It is emptied again at the
                              ' end.
                              modGame.sCustomerCarNumber = ""
                              Screens.WhenOpen(Of frmSearchAboutCarOfCustomer)(Sub(f)
                                                                                   f.Txt_CurrentCounter.Text = "1200"
                                                                                   ' Types 1200 and calls the private KeyUp handler
                                                                                   ' with Enter, which takes the car with that reading.
                                                                                   Screens.CallPrivate(f, "Txt_CurrentCounter_KeyUp", f.Txt_CurrentCounter, New KeyEventArgs(Keys.Enter))
                                                                                   f.Close()
                                                                               End Sub)
                              ' Invoked privately. It opens the car search when no car is chosen
                              ' yet.
                              Screens.CallPrivate(frm, "CheckIfSelectCarOfCustomer")
                              ' The picked car becomes the module's car number.
                              Assert.Equal("5512", modGame.sCustomerCarNumber)
                              ' The reading typed in the search fills the screen's odometer box.
                              Assert.Equal("1200", frm.tbCurrentOdometer.Text)
                              ' Leaves the module's car number empty for later tests.
                              modGame.sCustomerCarNumber = ""
                          End Using
                      End Sub)
    End Sub

    ' A car's service history shows, for each category, the line of the car's latest invoice:
    ' the item fitted last and its quantity, not the largest value of each column.
    <Fact>
    Public Sub CarHistoryShowsTheLatestInvoiceLineOfEachCategory()
        ' Category 187 holds both oils below.
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, CompID, BranchID) VALUES (187, N'Oil', N'Oil', 1, 1, 1)")
        ' Two items in category 187, each fitted on a different invoice of the same car.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, CompID, BranchID) VALUES (N'CH871', N'CH871', N'Synthetic', N'Synthetic', 187, 1, 1), (N'CH872', N'CH872', N'Mineral', N'Mineral', 187, 1, 1)")
        ' Two invoices of car CAR-87 at different dates. 98702 is the later one.
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, Cust_CarNumber, CarOdometer, Sell_Date, Sell_Time) VALUES (98701, N'CAR-87', 20000, '2024-01-10', '2024-01-10 09:00'), (98702, N'CAR-87', 30000, '2024-06-10', '2024-06-10 09:00')")
        ' The earlier invoice fits Synthetic × 5 and the later Mineral × 4. A
        ' largest-value-per-column history would show "Synthetic" and 5, mixing the two.
        db.Scalar("INSERT INTO SlaveInv (Inv_No, Item_Barcode, Ptoducts_Desc, Sub_Cat_ID, Qty) VALUES (98701, N'CH871', N'Synthetic', 187, 5), (98702, N'CH872', N'Mineral', 187, 4)")
        Screens.OnSta(Sub()
                          Using frm As New frmQueryingAboutCar
                              frm.sCarNumber = "CAR-87"
                              frm.Show()
                              ' The history grid is bound to a DataTable. Its rows are read
                              ' directly.
                              Dim rows = CType(frm.gvCarInformation.DataSource, DataTable).Rows
                              ' One row for category 187.
                              Assert.Equal(1, rows.Count)
                              Assert.Equal("Mineral", rows(0)("Productname"))
                              ' Quantity 4 from the later invoice, not the larger 5.
                              Assert.Equal(4.0, CDbl(rows(0)("Qty")))
                          End Using
                      End Sub)
    End Sub

    ' An open-price item (price 0) asks for its price: an amount typed with a thousands comma is
    ' taken whole.
    <Fact>
    Public Sub OpenPriceTypedWithAThousandsCommaIsTakenWhole()
        ' An item priced 0 asks for its price when scanned.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9485', N'9485', N'Gift box', N'Gift box', 1, 0, 1, 1, 1)")
        Dim entered As Double
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              frm.tbBarCode.Text = "9485"
                              ' Registered before the scan. The price box gets "1,250" and done.
                              ' returnVlue is read inside the handler while the form is still
                              ' alive.
                              Screens.WhenOpen(Of frm_EnterPrice)(Sub(p)
                                                                      Screens.Find(Of TextBox)(p, "ok").Text = "1,250"
                                                                      Screens.Press(p, "done")
                                                                      entered = p.returnVlue
                                                                  End Sub)
                              frm.AddProductToGVByBarcode(False)
                          End Using
                      End Sub)
        ' The comma is read as a thousands separator: 1250, not 1.25 or 1.
        Assert.Equal(1250.0, entered)
    End Sub

    ' An open-price item's line at price 0 (as a held order brings it back) is priced by its button
    ' at 2, below the item's cost of 3: the line keeps the item's cost, not its number.
    <Fact>
    Public Sub OpenPriceBelowCostKeepsTheItemsCost()
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsVisible, IsCombo, CompID, BranchID) VALUES (977, N'Cakes', N'Cakes', 1, 1, 0, 1, 1)")
        ' Cake: price 0 (open price), cost 3.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9577', N'9577', N'Cake', N'Cake', 977, 1, 1, 1, 0, 3, 10, 1, 1, 1, 1)")
        Dim cost As Double
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              ' Opens group 977 so the item button btn9577 exists.
                              CType(frm.groupItemPNL.Controls("977"), Button).PerformClick()
                              ' Each tap registers the price entry's answer, then presses the
                              ' item's button, which asks for that price.
                              Dim tap = Sub(price As String)
                                            Screens.WhenOpen(Of frm_EnterPrice)(Sub(p)
                                                                                    Screens.Find(Of TextBox)(p, "ok").Text = price
                                                                                    Screens.Press(p, "done")
                                                                                End Sub)
                                            CType(frm.itemOfGroupPNL.Controls("btn9577"), Button).PerformClick()
                                        End Sub
                              ' First tap prices the line at 6.
                              tap("6")
                              ' Sets the line's SalePrice back to 0, as a held order brings an
                              ' open-price line back.
                              frm.dtsAllTable.Tables(0).Rows(0)("SalePrice") = 0
                              ' Second tap reprices that line at 2, below the cost of 3.
                              tap("2")
                              ' Reads the line's cost after the repricing.
                              cost = CDbl(frm.dtsAllTable.Tables(0).Rows(0)("P_Cost"))
                          End Using
                      End Sub)
        ' The cost stays the item's 3 and does not become the typed 2.
        Assert.Equal(3.0, cost)
    End Sub

    ' An invoice of 25 split (type 8) on the day's invoices into 10 in cash and 15 by card keeps
    ' that split when the list is saved again: the split dialog opens once, for the change, and its
    ' rows are stored as entered, none doubled.
    <Fact>
    Public Sub SavedSplitIsNotAskedForOrAddedAgain()
        ' A saved cash invoice of 25, dated today, under the next invoice number.
        Dim invoice = CashSale("9486", "Tea box", 25, 0)
        Try
            Dim asked As Integer
            ' The company and branch that the login sets, which the saved type is written for.
            POSBuissnes.PrintCrystalReport.r_CompID = 1
            ' Set before the list is created, together with r_CompID above.
            POSBuissnes.PrintCrystalReport.r_BranchID = 1
            Screens.OnSta(Sub()
                              ' The day's invoice list, created with the argument "0".
                              Using frm As New Frm_AllInvoiceOfTheCurrentDay("0")
                                  frm.Show()
                                  ' Finds the invoice's row. Single fails if it is missing or
                                  ' listed twice.
                                  Dim row = frm.gvAllMasterInvoice.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("Col_InvoiceNo").Value) = invoice)
                                  ' Changes the payment type to 8, the split type.
                                  row.Cells("Col_typPay").Value = 8
                                  ' Calls the private CellEndEdit handler for column index 13 of
                                  ' that row, as if the edit had just been committed.
                                  Screens.CallPrivate(frm, "gvAllMasterInvoice_CellEndEdit", frm.gvAllMasterInvoice, New DataGridViewCellEventArgs(13, row.Index))
                                  ' Each time the split dialog opens, 10 is paid in cash and 15 by card.
                                  Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
                                  ' Polls for a visible split dialog. The timer stops while
                                  ' filling it, so no second tick acts during the fill and the
                                  ' press, and restarts afterwards to catch any later opening.
                                  AddHandler tm.Tick, Sub()
                                                          Dim m = Application.OpenForms.OfType(Of Frm_MultiPayment2)().FirstOrDefault()
                                                          If m Is Nothing OrElse Not m.Visible Then Return
                                                          tm.Stop()
                                                          ' Each opening is counted. The test expects exactly
                                                          ' one.
                                                          asked += 1
                                                          ' The first row gets 10 and the second 15, so 10 +
                                                          ' 15 = 25, the invoice's value.
                                                          Screens.Find(Of DataGridView)(m, "Gv_multiPayment").Rows(0).Cells("col_Value").Value = 10
                                                          Screens.Find(Of DataGridView)(m, "Gv_multiPayment").Rows(1).Cells("col_Value").Value = 15
                                                          Screens.Press(m, "btnDone")
                                                          tm.Start()
                                                      End Sub
                                  tm.Start()
                                  ' The first save asks for the split and stores it.
                                  frm.Btn_Save.PerformClick()
                                  ' The second save must neither ask again nor store the rows a
                                  ' second time.
                                  frm.Btn_Save.PerformClick()
                                  ' Stops the polling before the form is disposed.
                                  tm.Dispose()
                              End Using
                          End Sub)
            Assert.Equal(1, asked)
            ' Sum of the invoice's stored payments of one type. The ids are integers concatenated
            ' into the SQL.
            Dim paid = Function(type As Integer) CDbl(db.Scalar("SELECT SUM(Payment_Value) FROM MixPayment WHERE Payment_Type = " & type & " AND Inv_No = " & invoice))
            ' Two rows in all: the split was stored once.
            Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM MixPayment WHERE Inv_No = " & invoice)))
            ' The first row's 10 is stored under type 2 and the second's 15 under type 3.
            Assert.Equal({10.0, 15.0}, {paid(2), paid(3)})
        Finally
            ' Removes the sale even if an assertion failed.
            DropSale(invoice)
        End Try
    End Sub

    ' The close cash's own screen starts at the day of the last closing: a cash sale of 54.25 made
    ' that day (yesterday) is in its Z report's cash total, not today's sales alone.
    <Fact>
    Public Sub CloseCashZReportCountsTheCashSinceTheLastClosingDay()
        ' A cash invoice of 54.25 dated yesterday (days -1).
        Dim invoice = CashSale("9487", "Cake tin", 54.25, -1)
        Try
            Dim spool = NewSpool()
            Screens.OnSta(Sub()
                              ' The same close-cash steps run twice: from today, then from
                              ' yesterday.
                              For Each start In {Date.Today, Date.Today.AddDays(-1)}
                                  Using frm As New frmReceiptCash
                                      ' The start date is set before GetCashBox, which computes
                                      ' the period used below.
                                      frm.dtpStartDate.Value = start
                                      frm.GetCashBox()
                                      Dim day = GetType(frmReceiptCash).Assembly.GetType("QuaneTec.variables")
                                      ' printZcash is public on frmReceiptCash. It takes the
                                      ' period fields computed by GetCashBox.
                                      frm.printZcash(day.GetField("userFdate").GetValue(Nothing), day.GetField("userTdate").GetValue(Nothing),
                                                     day.GetField("userFtime").GetValue(Nothing), day.GetField("userTtime").GetValue(Nothing), 1, 1)
                                  End Using
                              Next
                          End Sub)
            ' The reports are sorted by file name, which the assertion takes to follow the loop:
            ' today first, then yesterday. The regex takes the text after "lblCashTotal = " up to
            ' whitespace as the cash total.
            Dim cash = Directory.GetFiles(spool, "*SelesZByDayAr2*").OrderBy(Function(f) f).Select(Function(f) CDbl(Text.RegularExpressions.Regex.Match(File.ReadAllText(f), "lblCashTotal = (\S+)").Groups(1).Value)).ToArray()
            ' Starting from yesterday adds the 54.25 sale: today's total + 54.25 = yesterday's
            ' total, to two decimals.
            Assert.Equal(cash(0) + 54.25, cash(1), 2)
        Finally
            ' Removes the sale in Finally.
            DropSale(invoice)
        End Try
    End Sub

    ' Logged in to company 3, which counts its prices without tax where company 1 counts them with
    ' tax (or the other way round), the day's invoices are shown by date and then all again: the
    ' reprints' include-tax flag stays company 3's.
    <Fact>
    Public Sub AllInvoicesAgainKeepTheLoggedInCompanysTaxFlag()
        ' own is the opposite of company 1's tax flag (an empty flag counts as 0). Company 3 is
        ' given own, so the two companies differ.
        Dim own = Not CBool(db.Scalar("SELECT ISNULL(Comp_UnderTax, 0) FROM Company_Informations WHERE Comp_ID = 1"))
        ' Company 3 gets Comp_UnderTax 1 when own is true and 0 otherwise. For example, with
        ' company 1 at 0, own is true and company 3 gets 1.
        db.Scalar("INSERT INTO Company_Informations (Comp_ID, Comp_AName, Comp_EName, Comp_UnderTax) VALUES (3, N'Third', N'Third', " & If(own, 1, 0) & ")")
        ' Copies company 1's settings rows to company 3, so the list finds settings for the
        ' logged-in company.
        db.Scalar("INSERT INTO SettingsProgram (PointNumber, ID, Description, Status, Password, CompID, BranchID) SELECT PointNumber, ID, Description, Status, Password, 3, BranchID FROM SettingsProgram WHERE CompID = 1")
        ' flag starts at Not own, so the assertion fails if it is never read back.
        Dim before = QuaneTec.variables.CompID, flag As Boolean = Not own
        ' Logs in as company 3. The previous company is restored in Finally.
        QuaneTec.variables.CompID = 3
        Try
            Screens.OnSta(Sub()
                              Using frm As New Frm_AllInvoiceOfTheCurrentDay("0")
                                  frm.Show()
                                  frm.CB_DateInv.Checked = True
                                  ' Checked then unchecked: the list is shown by date and then all
                                  ' again.
                                  frm.CB_DateInv.Checked = False
                                  ' Reads the list's private CompanyIncludeTax after the second
                                  ' reload.
                                  flag = CBool(GetType(Frm_AllInvoiceOfTheCurrentDay).GetField("CompanyIncludeTax", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frm))
                              End Using
                          End Sub)
        Finally
            ' Restores the company and removes company 3's rows, settings first.
            QuaneTec.variables.CompID = before
            db.Scalar("DELETE FROM SettingsProgram WHERE CompID = 3")
            db.Scalar("DELETE FROM Company_Informations WHERE Comp_ID = 3")
        End Try
        ' The flag equals company 3's own setting, not company 1's.
        Assert.Equal(own, flag)
    End Sub

    ' A cash sale of one item saved straight to the tables under the next invoice number, moved the
    ' given days from today.
    Private Function CashSale(ByVal barcode As String, ByVal name As String, ByVal price As Double, ByVal days As Integer) As Integer
        ' Next invoice number: one past the highest, or 1 when MasterInvoice is empty.
        Dim invoice = CInt(db.Scalar("SELECT ISNULL(MAX(Invoice_No), 0) + 1 FROM MasterInvoice"))
        ' The item is created with the sale's barcode, name and price, concatenated into the SQL.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'" & barcode & "', N'" & barcode & "', N'" & name & "', N'" & name & "', 1, " & price & ", 1, 1, 1)")
        Dim lines As New DataTable
        ' The line table has the columns the invoice save reads from the screen's lines, all
        ' untyped.
        For Each c In {"IndexRow", "IsReplP1P2", "SalePrice", "P2", "Tax", "Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "P_Cost", "Discount", "OfferQty", "OfferPrice", "P_ID"}
            lines.Columns.Add(c)
        Next
        ' One line: quantity 1 at the given price, with no discount, tax or offer.
        lines.Rows.Add(1, False, price, price, 0, barcode, name, 1, 1, 1, 0, 0, 0, 0, 0, barcode)
        ' Saves the header and the line through the data layer under the computed number.
        Call New POSDataAccess.InvoiceDataAcces().AddNew_MasterInvoice(invoice, Date.Today, Date.Now, 0, 1, 1, 1, 1, 1, 1, Date.Today.Year, price, 1, 1, 1, -1, "-1", "-1", "-1", -1, -1, price, "-1",
                                                                       lines, "", "", "", "", "", "", "0", 1, 0, "", 0, 1, 1, -1, False, "0", False)
        ' Moves the sale's date and time by the given number of days from now, so -1 dates it
        ' yesterday.
        db.Scalar("UPDATE MasterInvoice SET Sell_Date = CAST(DATEADD(day, " & days & ", GETDATE()) AS date), Sell_Time = DATEADD(day, " & days & ", GETDATE()) WHERE Invoice_No = " & invoice)
        Return invoice
    End Function

    ' Takes a CashSale out again, so that the next sale and the printing tests' last invoice are
    ' as they were.
    Private Sub DropSale(ByVal invoice As Integer)
        ' Payments first, then lines, then the header, so no child row is left pointing at a
        ' deleted invoice.
        db.Scalar("DELETE FROM MixPayment WHERE Inv_No = " & invoice)
        db.Scalar("DELETE FROM SlaveInv WHERE Inv_No = " & invoice)
        db.Scalar("DELETE FROM MasterInvoice WHERE Invoice_No = " & invoice)
    End Sub

    ' The close cash's drawer total, as the sales screen reads it before closing.
    Private Shared Function CashBox(ByVal frm As frmFrontOffice) As Double
        ' Invokes the screen's private GetCashBox by reflection with no arguments and returns the
        ' drawer total as a Double.
        Return CDbl(GetType(frmFrontOffice).GetMethod("GetCashBox", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, Nothing))
    End Function
End Class
