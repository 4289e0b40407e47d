Imports System.IO
Imports POSBuissnes
Imports POSDataAccess
Imports QuaneTec

' A restaurant's orders on the sales screen (created as the main window's Invoice button creates
' it): drivers and the dispatch list, split tables, order screen 1, close cash and the screen's
' own buttons. Items of the kitchen group 31 go to order screen 1.
<Collection("WizardDatabase")>
Public Class QuaneTecRestaurantOrdersTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        ' No table stays open from another test's sales screen (the open table is the program's
        ' one global, which only a hold, a payment or a recall sets back).
        modGame.nR_ID = -1
        If CInt(db.Scalar("SELECT COUNT(*) FROM SubCategories WHERE Sub_Cat_ID = 31")) = 0 Then
            db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Secondary_Printer, IsVisible, IsCombo, CompID, BranchID) VALUES (31, N'Kitchen', N'Kitchen', 1, N'1', 1, 0, 1, 1)")
            ' Two users that the user card saves as drivers (phone "d").
            UserData.AddUser(3102, "sami", "11", "Sami Haddad", 5, 1, "d", "", "", Date.Today, Date.Today, 1, "", 1, 0, 1, 1)
            UserData.AddUser(3103, "omar", "22", "Omar Khalil", 5, 1, "d", "", "", Date.Today, Date.Today, 1, "", 1, 0, 1, 1)
        End If
    End Sub

    Private Sub Item(ByVal barcode As String, ByVal name As String, ByVal price As Double, Optional ByVal qty As Double = 50, Optional ByVal minQty As Double = 0)
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_Min_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'" &
                  barcode & "', N'" & barcode & "', N'" & name & "', N'" & name & "', 31, 1, 1, 1, " & price & ", 1, " & qty & ", " & minQty & ", 1, 1, 1, 1)")
    End Sub

    ' Opens the sales screen as the admin and scans the barcodes.
    Private Shared Function SalesScreen(ParamArray barcodes As String()) As frmFrontOffice
        Dim frm As New frmFrontOffice
        frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
        frm.Show()
        For Each b In barcodes
            frm.tbBarCode.Text = b
            frm.AddProductToGVByBarcode(False)
        Next
        Return frm
    End Function

    ' Pays the screen's order on the payment screen, after pay (a choice of order type and driver).
    Private Shared Sub Pay(ByVal frm As frmFrontOffice, ByVal pay As Action(Of frmPayment2))
        Screens.WhenOpen(Of frmPayment2)(Sub(p)
                                             pay(p)
                                             Screens.Press(p, "BtnCash", "btnDone")
                                         End Sub)
        frm.btn_Total.PerformClick()
    End Sub

    ' A delivery's receipt prints the point's number of delivery copies, none on a new database,
    ' while the sales report's print-all test counts a receipt for each sale of the day.
    Private Sub Forget(ByVal sale As Integer)
        db.Scalar("DELETE FROM DriverDispatch WHERE OrderNo = N'" & sale & "'")
        db.Scalar("DELETE FROM SlaveInv WHERE Inv_No = " & sale)
        db.Scalar("DELETE FROM MasterInvoice WHERE Invoice_No = " & sale)
    End Sub

    Private Function LastInvoice() As Integer
        Return CInt(db.Scalar("SELECT MAX(Invoice_No) FROM MasterInvoice"))
    End Function

    ' With two drivers defined, a delivery given the second driver saves with him (the driver box
    ' is filled before the payment is taken, so it holds his number, not its row).
    <Fact>
    Public Sub DeliveryWithTheSecondDriverIsSaved()
        Item("31101", "Shawarma plate", 4.5)
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31101")
                              Pay(frm, Sub(p)
                                           p.RB_Delivery2.Checked = True
                                           p.cmbDriver.SelectedIndex = 1
                                       End Sub)
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                          End Using
                      End Sub)
        Dim sale = LastInvoice()
        Assert.Equal(3103, CInt(db.Scalar("SELECT Delivery_Man_No FROM MasterInvoice WHERE Invoice_No = " & sale)))
        Assert.Equal(2, CInt(db.Scalar("SELECT Order_Type_No FROM MasterInvoice WHERE Invoice_No = " & sale)))
        Forget(sale)
    End Sub

    ' A takeaway sold while drivers exist takes no driver and is not on the dispatch list.
    <Fact>
    Public Sub TakeawayTakesNoDriver()
        Item("31102", "Fries", 1.75)
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31102")
                              Pay(frm, Sub(p) p.RB_Takeaway.Checked = True)
                          End Using
                      End Sub)
        Dim sale = LastInvoice()
        Assert.Equal(0, CInt(db.Scalar("SELECT Delivery_Man_No FROM MasterInvoice WHERE Invoice_No = " & sale)))
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM DriverDispatch WHERE OrderNo = N'" & sale & "'")))
    End Sub

    ' A pending delivery at 19:00 is one row of the dispatch list, waiting, with its driver and its
    ' own invoice; the list, opened from the sales screen's settings, lies over the sales screen,
    ' but not over a dialog that the sales screen opens meanwhile.
    <Fact>
    Public Sub PendingDeliveryIsOnTheDispatchListWithItsDriver()
        Item("31103", "Cola", 1)
        Dim listed As Frm_Dispatch = Nothing, orders = 0, overDialog = True
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31103")
                              Pay(frm, Sub(p)
                                           p.RB_DeleviryPend.Checked = True
                                           p.mtbDriver.Text = "1900"
                                       End Sub)
                          End Using
                          Using frm = SalesScreen()
                              variables.User_ID = 1
                              Screens.WhenOpen(Of frm_Settings)(Sub(s) Screens.Press(s, "Btn_Dispatch"))
                              Screens.CallPrivate(frm, "btnSettings_Click", frm.btn_Settings, EventArgs.Empty)
                              listed = Application.OpenForms.OfType(Of Frm_Dispatch)().Single()
                              orders = listed.gvOrders.Rows.Count
                              Assert.True(listed.TopMost AndAlso listed.Owner Is frm)
                              Screens.WhenOpen(Of frm_Settings)(Sub(s)
                                                                    overDialog = listed.TopMost
                                                                    s.Close()
                                                                End Sub)
                              Screens.CallPrivate(frm, "btnSettings_Click", frm.btn_Settings, EventArgs.Empty)
                              Assert.True(listed.TopMost)
                              listed.Close()
                          End Using
                      End Sub)
        Assert.False(overDialog)
        Assert.Equal(CInt(db.Scalar("SELECT COUNT(*) FROM DriverDispatch WHERE Status = 0")), orders)
        Dim sale = LastInvoice()
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM DriverDispatch WHERE OrderNo = N'" & sale & "'")))
        Assert.Equal("3102 Sami Haddad 0 19:00", db.Scalar("SELECT CAST(DriverID AS nvarchar) + N' ' + DriverName + N' ' + CAST(Status AS nvarchar) + N' ' + CONVERT(nvarchar(5), D_Time, 108) FROM DriverDispatch WHERE OrderNo = N'" & sale & "'"))
        Forget(sale)
    End Sub

    ' With no time typed (the box's empty mask) the pending delivery still reaches the list.
    <Fact>
    Public Sub PendingDeliveryWithNoTimeIsListed()
        Item("31104", "Ayran", 1.25)
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31104")
                              Pay(frm, Sub(p) p.RB_DeleviryPend.Checked = True)
                          End Using
                      End Sub)
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM DriverDispatch WHERE OrderNo = N'" & LastInvoice() & "' AND DriverID = 3102")))
        Forget(LastInvoice())
    End Sub

    ' A driver added on the dispatch list is in its driver box and no longer offered; a pending
    ' delivery assigned to him, the second driver in the box, sends him out, and his return puts
    ' him back in the box.
    <Fact>
    Public Sub DriverAddedOnTheDispatchListTakesAnOrderOutAndComesBack()
        Item("31105", "Hummus", 2)
        Dim offered = -1, inBox = False, outGrid = 0, outOfBox = False, backInBox = False
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31105")
                              Pay(frm, Sub(p) p.RB_DeleviryPend.Checked = True)
                          End Using
                          Dim sale = LastInvoice().ToString()
                          Using list As New Frm_Dispatch
                              list.Show()
                              Dim DriverInBox = Function() list.cmbDrivers.Items.Cast(Of DataRowView)().Any(Function(r) CInt(r("ID")) = 3103)
                              For Each id In {3102, 3103}
                                  Screens.WhenOpen(Of Frm_AddDrivers)(Sub(a)
                                                                          Dim row = a.gv_Drivers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("Col_ID").Value) = id)
                                                                          a.gv_Drivers.CurrentCell = row.Cells("Col_ID")
                                                                          Screens.CallPrivate(a, "gv_Drivers_CellClick", a.gv_Drivers, New DataGridViewCellEventArgs(0, row.Index))
                                                                      End Sub)
                                  list.btn_Add.PerformClick()
                              Next
                              inBox = DriverInBox()
                              Screens.WhenOpen(Of Frm_AddDrivers)(Sub(a)
                                                                      offered = a.gv_Drivers.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CInt(r.Cells("Col_ID").Value) = 3103)
                                                                      a.Close()
                                                                  End Sub)
                              list.btn_Add.PerformClick()
                              list.gvOrders.ClearSelection()
                              list.gvOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("OrderNo").Value.ToString() = sale).Selected = True
                              list.cmbDrivers.SelectedValue = 3103
                              list.btnAssign.PerformClick()
                              outGrid = list.gvDrivers.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CInt(r.Cells("DriverID").Value) = 3103)
                              outOfBox = Not DriverInBox()
                              Screens.WhenOpen(Of Frm_OutDispatch)(Sub(o) Screens.Press(o, "btn_ReturnDelivary"))
                              Dim driver = list.gvDrivers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("DriverID").Value) = 3103)
                              Screens.CallPrivate(list, "gvDrivers_CellDoubleClick", list.gvDrivers, New DataGridViewCellEventArgs(0, driver.Index))
                              backInBox = DriverInBox()
                          End Using
                      End Sub)
        Assert.True(inBox)
        Assert.Equal(0, offered)
        Assert.Equal(1, outGrid)
        Assert.True(outOfBox)
        Assert.True(backInBox)
        Assert.Equal("3103 Omar Khalil 2", db.Scalar("SELECT CAST(DriverID AS nvarchar) + N' ' + DriverName + N' ' + CAST(Status AS nvarchar) FROM DriverDispatch WHERE OrderNo = N'" & LastInvoice() & "'"))
        db.Scalar("DELETE FROM DispatchAvailable WHERE ID IN (3102, 3103)")
        Forget(LastInvoice())
    End Sub

    ' An order for later is a takeaway and shows no date or time boxes that it would not keep.
    <Fact>
    Public Sub OrderForLaterIsATakeaway()
        Item("31105", "Tea", 0.75)
        Dim boxes As Boolean = True
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31105")
                              Pay(frm, Sub(p)
                                           p.RB_Order.Checked = True
                                           boxes = p.dtpDriver.Visible Or p.mtbDriver.Visible
                                       End Sub)
                          End Using
                      End Sub)
        Assert.False(boxes)
        Assert.Equal(1, CInt(db.Scalar("SELECT Order_Type_No FROM MasterInvoice WHERE Invoice_No = " & LastInvoice())))
    End Sub

    ' A table of three lines is split: the line picked goes to the table picked, the other two stay;
    ' a new order is then held on a table of its own.
    <Fact>
    Public Sub SplitMovesThePickedLinesToTheTablePicked()
        File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        Item("31106", "Kofta", 7)
        Item("31107", "Salad", 2)
        Item("31108", "Lemonade", 1.5)
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31106", "31107", "31108")
                              Screens.WhenOpen(Of frm_HoldTablesInsert)(Sub(p) Table(p, 11).PerformClick())
                              frm.btn_Hold.PerformClick()
                              Screens.WhenOpen(Of frm_HoldTablesRetrieval)(Sub(r) Screens.Press(r, "H11"))
                              frm.btn_Hold.PerformClick()
                              Assert.True(frm.btn_SplitTables.Visible)
                              Screens.WhenOpen(Of frm_HoldTablesInsert)(Sub(p)
                                                                           p.clbSplitLines.SetItemChecked(Enumerable.Range(0, 3).Single(Function(n) p.clbSplitLines.Items(n).ToString.EndsWith("Lemonade")), True)
                                                                           Table(p, 12).PerformClick()
                                                                       End Sub)
                              frm.btn_SplitTables.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                              frm.tbBarCode.Text = "31108"
                              frm.AddProductToGVByBarcode(False)
                              Screens.WhenOpen(Of frm_HoldTablesInsert)(Sub(p) Table(p, 13).PerformClick())
                              frm.btn_Hold.PerformClick()
                          End Using
                      End Sub)
        Assert.Equal("Kofta,Salad", HeldOn(11))
        Assert.Equal("Lemonade", HeldOn(12))
        Assert.Equal("Lemonade", HeldOn(13))
    End Sub

    ' A table picked in a split with no line picked is refused, and the order stays on its table.
    <Fact>
    Public Sub SplitWithNoLinePickedKeepsTheTable()
        File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        Item("31109", "Hummus", 3)
        Item("31110", "Bread", 0.5)
        Dim refused As Boolean
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31109", "31110")
                              Screens.WhenOpen(Of frm_HoldTablesInsert)(Sub(p) Table(p, 14).PerformClick())
                              frm.btn_Hold.PerformClick()
                              Screens.WhenOpen(Of frm_HoldTablesRetrieval)(Sub(r) Screens.Press(r, "H14"))
                              frm.btn_Hold.PerformClick()
                              Screens.WhenOpen(Of frm_HoldTablesInsert)(Sub(p)
                                                                           Table(p, 15).PerformClick()
                                                                           refused = p.Visible
                                                                           p.btn_Close.PerformClick()
                                                                       End Sub)
                              frm.btn_SplitTables.PerformClick()
                              Assert.Equal(2, frm.nformationOFOrdersGV.Rows.Count)
                              ' The table stays open on the screen and is held again.
                              frm.btn_Hold.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                          End Using
                      End Sub)
        Assert.True(refused)
        Assert.Equal("Bread,Hummus", HeldOn(14))
        Assert.Equal("", HeldOn(15))
    End Sub

    Private Shared Function Table(ByVal picker As frm_HoldTablesInsert, ByVal number As Integer) As Button
        Return picker.flpHoldTables.Controls.OfType(Of Button).First(Function(b) CInt(b.Tag) = number)
    End Function

    Private Shared Function HeldOn(ByVal table As Integer) As String
        Dim lines As New DataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT Ptoducts_Desc FROM SlaveTable WHERE Table_No = " & table & " ORDER BY Ptoducts_Desc", POSDataAccess.SharedModule.ConStr(False))
            da.Fill(lines)
        End Using
        Return String.Join(",", lines.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
    End Function

    ' Order screen 1, switched on and open, shows an order sold after it opened at the main window's
    ' refresh, and the sales screen's finish key (the screen's Add) takes it off.
    <Fact>
    Public Sub OrderSoldAfterScreen1OpenedIsShownAndFinished()
        ' The other tests' open orders and held tables are served.
        db.Scalar("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 0")
        db.Scalar("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 0")
        db.Scalar("UPDATE Screens SET ScreenActive = 1 WHERE ScreenNo = 1")
        Item("31111", "Chicken Shawarma Plate", 4.5)
        modGame.StartTime = "00:00"
        modGame.EndTime = "23:59"
        Dim sale As Integer, shown As Boolean
        Try
            Screens.OnSta(Sub()
                              Using screen As New frm_OrderSecreen1X, main As New MainForm("")
                                  screen.Show()
                                  Using frm = SalesScreen("31111")
                                      Pay(frm, Sub(p) p.RB_Takeaway.Checked = True)
                                      sale = LastInvoice()
                                      Screens.CallPrivate(main, "TimerScreen1_Tick", main, EventArgs.Empty)
                                      shown = Slots(screen).Any(Function(l) CStr(l.Tag) = CStr(sale))
                                      modGame.ActiveScreens = True
                                      frm.ActiveControl = frm.tbBarCode
                                      Screens.CallPrivate(frm, "frmFrontOffice_KeyDown", frm, New KeyEventArgs(Keys.Add))
                                  End Using
                              End Using
                          End Sub)
        Finally
            db.Scalar("UPDATE Screens SET ScreenActive = 0 WHERE ScreenNo = 1")
            modGame.ActiveScreens = False
        End Try
        Assert.True(shown)
        Assert.False(CBool(db.Scalar("SELECT ReturnToOrderScreen1 FROM MasterInvoice WHERE Invoice_No = " & sale)))
    End Sub

    Private Shared Function Slots(ByVal screen As frm_OrderSecreen1X) As IEnumerable(Of Label)
        Return Enumerable.Range(1, 8).Select(Function(n) Screens.Find(Of Label)(screen, "LblOrderNo" & n)).Where(Function(l) l.Parent.Visible).ToList()
    End Function

    ' Close cash after two cash sales (4.50 and 7.00) and a return of 1.75, counted as the Z report
    ' counts the drawer: the exact 9.75 counted shows no variance.
    <Fact>
    Public Sub CloseCashCountsAsTheZReport()
        Item("31112", "Mixed grill", 7)
        Item("31113", "Juice", 4.5)
        Item("31114", "Soup", 1.75)
        db.Scalar("DELETE FROM OpenAndClosePoint")
        ' The day opens after the other tests' sales (the count starts from its second).
        Threading.Thread.Sleep(1100)
        OpenAndClosePoint.AddOpenAndClosePoint(POSBuissnes.CSModule.GetPos, Date.Today)
        db.Scalar("UPDATE UserPremissions SET ReturnProduct_Password = N'45' WHERE User_ID = 1")
        Dim variance As String = ""
        Try
            Screens.OnSta(Sub()
                              For Each b In {"31112", "31113"}
                                  Using frm = SalesScreen(b)
                                      Pay(frm, Sub(p) p.RB_Takeaway.Checked = True)
                                  End Using
                              Next
                              Using frm = SalesScreen("31114")
                                  Screens.WhenOpen(Of frmPayment2)(Sub(p)
                                                                       Screens.WhenOpen(Of frm_Password)(Sub(k) Screens.Press(k, "button4", "button5", "done"))
                                                                       Screens.Press(p, "btn_ReturnsProduct")
                                                                   End Sub)
                                  frm.btn_Total.PerformClick()
                              End Using
                              Using close As New Frm_CloseCash
                                  close.Show()
                                  Dim cash = close.Gv_multiPayment.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = 1)
                                  cash.Cells(close.col_ManualCount.Index).Value = "9.75"
                                  Screens.CallPrivate(close, "ShowTotals")
                                  variance = close.lbl_TotalVan.Text
                              End Using
                          End Sub)
        Finally
            db.Scalar("UPDATE UserPremissions SET ReturnProduct_Password = N'' WHERE User_ID = 1")
            db.Scalar("DELETE FROM OpenAndClosePoint")
        End Try
        Assert.Equal("0.00", variance)
    End Sub

    ' The Alart button is hidden on a new sale, shows when an item falls to its minimum and then
    ' names that item.
    <Fact>
    Public Sub AlartShowsOnlyForAnItemAtItsMinimumAndNamesIt()
        Item("31115", "Falafel wrap", 2.25, 5, 5)
        Dim hidden As Boolean, message As String = ""
        Screens.OnSta(Sub()
                          Using frm = SalesScreen()
                              hidden = Not frm.btn_Alart.Visible
                              frm.tbBarCode.Text = "31115"
                              frm.AddProductToGVByBarcode(False)
                              Assert.True(frm.btn_Alart.Visible)
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) message = m.lbl_Msg.Text)
                              frm.btn_Alart.PerformClick()
                          End Using
                      End Sub)
        Assert.True(hidden)
        Assert.Contains("Falafel wrap", message)
    End Sub

    ' Close auto pays the order in full and the payment screen closes by itself.
    <Fact>
    Public Sub CloseAutoPaysAndCloses()
        Item("31116", "Mint tea", 1.25)
        Dim stuck As Boolean
        Screens.OnSta(Sub()
                          Using frm = SalesScreen("31116")
                              Dim guard As New Timer With {.Interval = 15000}
                              AddHandler guard.Tick, Sub()
                                                         guard.Stop()
                                                         For Each p In Application.OpenForms.OfType(Of frmPayment2)().ToList()
                                                             stuck = True
                                                             p.Close()
                                                         Next
                                                     End Sub
                              guard.Start()
                              frm.btn_CloseAuto.PerformClick()
                              guard.Stop()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                          End Using
                      End Sub)
        Assert.False(stuck)
        Assert.Equal(1.25, CDbl(db.Scalar("SELECT Paid_Value FROM MasterInvoice WHERE Invoice_No = " & LastInvoice())), 2)
    End Sub
End Class
