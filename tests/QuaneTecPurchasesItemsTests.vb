Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' Purchases and items on the wizard's database: the supplier's statement, the printed purchase,
' the item's picture, quantities by purchases, alternative items and the barcode list.
<Collection("WizardDatabase")>
Public Class QuaneTecPurchasesItemsTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        User._CompID = 1
        User._BranchID = 1
        POSDataAccess.GlobalData.LoadAllData(1, Net.Dns.GetHostName())
    End Sub

    Private Sub Items(ByVal mainId As Integer, ParamArray codes As String())
        db.Scalar("INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID) VALUES (" & mainId & ", 'Main " & mainId & "', 'Main " & mainId & "', 1, 1)")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, MainCategory_ID, CompID, BranchID) VALUES (" & mainId & "1, 'Sub', 'Sub', " & mainId & ", " & mainId & ", 1, 1)")
        For Each code In codes
            db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, CompID, BranchID) VALUES (N'" & code & "', N'" & code & "', N'Item " & code & "', N'Item " & code & "', " & mainId & "1, " & mainId & ", 1, 1, 5, 1, 0, 1, 1, 1)")
        Next
    End Sub

    ' Presses the keypad's keys for a number, then Done.
    Private Sub Keys(ByVal k As frm_Keypad, ByVal number As String)
        Press(k, number.Select(Function(c) If(c = "."c, "btn_Point", "button" & c)).Concat({"done"}).ToArray())
    End Sub

    ' The payment window's cash (1) or credit (7) for the next purchase saved.
    Private payType As Integer = 1

    ' A voucher of the purchase screen (1 purchase, 5 return, 6 order) for the supplier, each line's
    ' quantity and price typed on the keypad from the grid, closed on the payment window.
    Private Sub SavePurchase(ByVal voucher As Integer, ByVal supplier As Integer, ParamArray lines As String())
        db.Scalar("UPDATE UserPremissions SET DeleteItemOfGrid_Password = N'' WHERE User_ID = 1")
        OnSta(Sub()
                  Using frm As New frmPurchase
                      frm.dtCashier = User.GetUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                      frm.Show()
                      frm.cmbSuppliersNames.SelectedValue = supplier
                      For Each line In lines
                          Dim p = line.Split(" "c)
                          frm.tbBarCode.Text = p(0)
                          frm.AddProductToGVByBarcode(False)
                          For Each col In {frm.Qty, frm.UnitPriceWithTDS}
                              Dim value = p(If(col Is frm.Qty, 1, 2))
                              WhenOpen(Of frm_Keypad)(Sub(k) Keys(k, value))
                              CallPrivate(frm, "nformationOFOrdersGV_CellMouseClick", frm.nformationOFOrdersGV, New DataGridViewCellMouseEventArgs(col.Index, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                          Next
                      Next
                      WhenOpen(Of frmPayment3)(Sub(p)
                                                   p.cmbVoucherType.SelectedValue = voucher
                                                   p.cmbPayType.SelectedValue = payType
                                                   p.btn_Done.PerformClick()
                                               End Sub)
                      frm.btnTotal.PerformClick()
                  End Using
              End Sub)
    End Sub

    ' The statement of today after a purchase, a return, an order and a payment (made in the
    ' morning): the purchase is owed, the return and the payment are taken off, the order is no debt.
    <Fact>
    Public Sub SupplierStatementOfTheDayListsPurchaseReturnAndPayment()
        Items(3201, "3201001")
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (3201, N'Fresh Foods', 1, 1)")
        SavePurchase(1, 3201, "3201001 5 2.5")
        SavePurchase(5, 3201, "3201001 2 2.5")
        SavePurchase(6, 3201, "3201001 4 3")
        db.Scalar("INSERT INTO Payment_Vouchers (Pymnt_Vouch_ID, Paid_To, Pymnt_Vouch_Val, Pymnt_Vouch_Date, Pymnt_Vouch_Type, Statment, CompID, BranchID) VALUES (3201, 3201, 7, DATEADD(hour, 9, CAST(CAST(GETDATE() AS date) AS datetime)), 1, N'cash 3201', 1, 1)")
        Dim rows = SalesReportMaker.SP_SupplierStatmentOfAccount(Date.Today, Date.Today, 3201).Rows.Cast(Of DataRow)()
        Assert.Equal({"0/12.5", "5/0", "7/0"}, rows.Select(Function(r) CDbl(r("Debit")) & "/" & CDbl(r("Credit"))).OrderBy(Function(x) x).ToArray())
        Dim report = PrintCrystalReport.SupplierStatmentOfAccount(Date.Today.ToShortDateString, Date.Today.ToShortDateString, 3201, 1, 1, 1).Render()
        Assert.Contains("| cash 3201 | 7 | 0", report)
    End Sub

    ' A purchase of two lines reprinted from the day's purchases prints the prices and totals typed.
    <Fact>
    Public Sub ReprintedPurchaseShowsItsPricesAndTotals()
        Items(3202, "3202001", "3202002")
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (3202, N'Mills 3202', 1, 1)")
        SavePurchase(1, 3202, "3202001 5 2.5", "3202002 10 3")
        Dim printed As String = Nothing
        OnSta(Sub()
                  Using f As New frm_AllPurchasesOfTheCurrentDay
                      f.Show()
                      Dim row = f.gvAllMasterPurchases.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("Col_PurchaseNo").Value = db.Scalar("SELECT MAX(Purchase_No) FROM MasterPurchase WHERE Supplier_No = 3202"))
                      f.gvAllMasterPurchases.CurrentCell = row.Cells("Col_PurchaseNo")
                      WhenOpen(Of frmCrystal_ReportsViewer)(Sub(v)
                                                                printed = v.r.Render()
                                                                v.Close()
                                                            End Sub)
                      f.btn_PrintSelectedInvoice.PerformClick()
                  End Using
              End Sub)
        Assert.Contains("| 3202001 | Item 3202001 | 5 | 2.5 | 0 | 0 | 0 |  | 12.5 | 12.5", printed)
        Assert.Contains("| 3202002 | Item 3202002 | 10 | 3 | 0 | 0 | 0 |  | 30 | 30", printed)
    End Sub

    ' A purchase is posted to accounting (the settings' accounting page) at the price bought, not
    ' at the item's cost before it: 2 at 13.75 of an item that cost 1 is 27.50.
    <Fact>
    Public Sub PurchaseIsPostedAtThePriceBought()
        Items(3208, "3208001")
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (3208, N'Bakery 3208', 1, 1)")
        SavePurchase(1, 3208, "3208001 2 13.75")
        Dim purchase = CInt(db.Scalar("SELECT MAX(Purchase_No) FROM MasterPurchase WHERE Supplier_No = 3208"))
        Assert.True(New ValroNex.Transaction(POSDataAccess.SharedModule.ConStr(False), Nothing).TransactionVoucherBtweenDate(purchase, 1, 1))
        Dim lines = "FROM Acc_Tran_day WHERE Vo_no = " & purchase & " AND VoutcherTypeNo = (SELECT TOP 1 VtP FROM SettingAccount)"
        Assert.Equal(27.5, CDbl(db.Scalar("SELECT SUM(Credit) " & lines)), 3)
        Assert.Equal(27.5, CDbl(db.Scalar("SELECT SUM(Debt) " & lines)), 3)
    End Sub

    ' A purchase into a store that is not the sales store (as Frm_PurchaseGalvazo saves it) keeps
    ' that store's lowest and highest cost: 5 bought at 3 where 2 were held at 4 give 3 and 4.
    <Fact>
    Public Sub PurchaseIntoAnotherStoreKeepsItsLowestAndHighestCost()
        Items(3210, "3210001")
        db.Scalar("INSERT INTO Stores (Store_ID, Store_AName, Store_EName, SalesStore, BranchNo, CompID, BranchID) VALUES (3210, N'Back 3210', N'Back 3210', 0, 1, 1, 1)")
        db.Scalar("INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, P_Cost, lastcost, LowerCost, HeightCost, CompID, BranchID) VALUES (N'3210001', 3210, 2, 4, 4, 4, 4, 1, 1)")
        Dim lines As New DataTable
        For Each c In {"Barcode", "P_ID", "ItemName", "IsReplP1P2", "ExpairyDate"}
            lines.Columns.Add(c)
        Next
        For Each c In {"Quantity", "UnitPriceWithTDS", "P_Cost", "SalePrice", "Tax", "G_ID", "Unit_No", "Services", "Discount", "IndexRow"}
            lines.Columns.Add(c, GetType(Decimal))
        Next
        lines.Rows.Add("3210001", "3210001", "Item 3210001", "False", "", 5, 3, 3, 5, 0, 32101, 1, 0, 0, 0)
        Purchase.PNo = 0
        Assert.True(Purchase.AddNew_MasterPurchase(1, 1, 1, 1, 3210, 1, 1, 1, 1, -1, -1, -1, 1, 15, 0, lines, "S-3210", "", False, False, Date.Today, 0, True, False, Nothing, Nothing, False))
        Dim costs = "FROM MultiStoreQuantity WHERE ProductNo = N'3210001' AND StoreNo = 3210"
        Assert.Equal(3.0, CDbl(db.Scalar("SELECT LowerCost " & costs)), 3)
        Assert.Equal(4.0, CDbl(db.Scalar("SELECT HeightCost " & costs)), 3)
    End Sub

    ' A purchase on credit is owed on the supplier's statement screen: 27.50 less two payments of
    ' 10.50 made today in the payment window (as the purchase screen opens it) leaves 6.50, in all
    ' and in today's period.
    <Fact>
    Public Sub CreditPurchaseIsOwedOnTheSupplierStatementScreen()
        Items(3209, "3209001")
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (3209, N'Farm 3209', 1, 1)")
        payType = 7
        SavePurchase(1, 3209, "3209001 2 13.75")
        Dim owed As String = Nothing, credit As String = Nothing, owedToday As String = Nothing
        OnSta(Sub()
                  For i = 1 To 2
                      Using pay As New frm_PaymentVoucher(0, 3209, "", "", "10.5")
                          WhenOpen(Of frm_PaymentVoucher)(Sub(v) v.btn_Save.PerformClick())
                          pay.ShowDialog()
                      End Using
                  Next
                  Using f As New frm_CreditSuplier
                      f.Show()
                      f.cmbSupplierName.SelectedValue = 3209
                      CallPrivate(f, "CombCustomer_SelectionChangeCommitted", f.cmbSupplierName, EventArgs.Empty)
                      credit = f.lblAllCreditAmount.Text
                      owed = f.lblAllCAmmount.Text
                      owedToday = f.lblCAmmount.Text
                  End Using
              End Sub)
        Assert.Equal(27.5, Val(credit))
        Assert.Equal(6.5, Val(owed))
        Assert.Equal(6.5, Val(owedToday))
    End Sub

    ' A picture taken with the camera for a new item is saved with it, and the card shows it when
    ' the item is opened again.
    <Fact>
    Public Sub PictureTakenForAnItemIsSavedAndShownAgain()
        Items(3203)
        Dim shown As Image = Nothing
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      card.btn_StripNew.PerformClick()
                      card.txtP_Barcode.Text = "3203001"
                      WhenOpen(Of frm_CameraCapture)(Sub(c) Press(c, "btn_StartRecording"))
                      card.Btn_TakePicture.PerformClick()
                      card.txtP_AName.Text = "Cola"
                      card.cmbMainCatName.SelectedValue = 3203
                      CallPrivate(card, "cmbMainCatName_SelectionChangeCommitted", card.cmbMainCatName, EventArgs.Empty)
                      card.cmbSubCatName.SelectedValue = 32031
                      card.txtCost.Text = "0.3"
                      card.txtp_Price1.Text = "0.6"
                      card.txtp_Price2.Text = "0.5"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                      CallPrivate(card, "GetProductInformations", "3203001", "", True)
                      shown = card.imgItem.Image
                  End Using
              End Sub)
        Assert.Equal("3203001.gif", db.Scalar("SELECT P_ImagePath FROM Products WHERE P_Barcode = '3203001'"))
        Assert.NotNull(shown)
        ' The card keeps its images one level above the working folder.
        For Each saved In Directory.GetFiles(Path.Combine(db.Folder, "..", "Images", "Products"), "3203001.*", SearchOption.AllDirectories)
            File.Delete(saved)
        Next
    End Sub

    ' Quantities by purchases after a purchase, a return and an order leave the stock that their
    ' saves left: 5 bought, 2 returned and 4 ordered are 7.
    <Fact>
    Public Sub QuantityByPurchasesKeepsTheStockThatThePurchasesLeft()
        Items(3204, "3204001")
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, CompID, BranchID) VALUES (3204, N'Dairy 3204', 1, 1)")
        SavePurchase(1, 3204, "3204001 5 1")
        SavePurchase(5, 3204, "3204001 2 1")
        SavePurchase(6, 3204, "3204001 4 1")
        Assert.Equal(7, CInt(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = '3204001'")))
        OnSta(Sub()
                  Using card As New frm_Products
                      card.Show()
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      CallPrivate(card, "Btn_UpdateQtyByPur_Click", card.Btn_UpdateQtyByPur, EventArgs.Empty)
                  End Using
              End Sub)
        Assert.Equal(7, CInt(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = '3204001'")))
    End Sub

    ' An item code typed in the box beside its label, and an alternative in the box beside the
    ' alternative's label, are saved as that item's alternative.
    <Fact>
    Public Sub AlternativeTypedForAnItemIsSavedForThatItem()
        Items(3205, "3205001", "3205002")
        OnSta(Sub()
                  Using f As New frm_AlternativeProducts
                      f.Show()
                      Dim beside = Function(lbl As Label) f.Controls.OfType(Of TextBox)().Single(Function(t) Math.Abs(t.Top - lbl.Top) < 8 AndAlso t.Left > lbl.Left)
                      f.btn_StripNew.PerformClick()
                      beside(Find(Of Label)(f, "lbl_ItemCode")).Text = "3205001"
                      beside(Find(Of Label)(f, "lbl_AlternativeItemCode")).Text = "3205002"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      f.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Assert.Equal("3205001", db.Scalar("SELECT ItemBarcode FROM AlternativeBarcode WHERE AlternativeBarcode = '3205002'"))
    End Sub

    ' Two items typed and a main group's items put on the barcode list print their labels, each
    ' item its copies, through the single item's label report; an unknown code puts nothing on it.
    <Fact>
    Public Sub BarcodeListPrintsTheLabelsOfItsItems()
        Items(3206, "3206001", "3206002")
        Items(3207, "3207001")
        Dim spool = NewSpool(), message As String = Nothing
        OnSta(Sub()
                  Using f As New frm_BarcodePrint
                      f.Show()
                      f.txtPrice.Text = "2"
                      For Each code In {"3206001", "3207001", "9999999"}
                          f.txtItemCode.Text = code
                          WhenOpen(Of frm_Msg)(Sub(m)
                                                   message = Find(Of Label)(m, "lbl_Msg").Text
                                                   m.Close()
                                               End Sub)
                          f.Btn_InserItem.PerformClick()
                      Next
                      f.txtPrice.Text = "1"
                      f.cmbGroupItem.SelectedValue = 3206
                      f.Btn_InsertGroup.PerformClick()
                      f.Btn_PrintBarcode.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(SharedFunction.ChangeMessages("ItemNotFound").ToString, message)
        Dim labels = Directory.GetFiles(spool).OrderBy(Function(p) p).Select(Function(p) File.ReadAllText(p)).ToArray()
        Assert.Equal({"3206001 2", "3207001 2", "3206001 1", "3206002 1"}, labels.Select(Function(t) t.Split({vbLf}, StringSplitOptions.None).Last(Function(l) l.Trim <> "").Trim.Split(" "c)(0) & " " & t.Split({"Copies: "}, StringSplitOptions.None)(1).Split(" "c)(0)).ToArray())
    End Sub
End Class
