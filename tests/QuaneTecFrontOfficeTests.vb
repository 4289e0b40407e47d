Imports System.IO
Imports POSDataAccess
Imports QuaneTec

' The sales screen, created as the main window's Invoice button creates it and shown modeless.
<Collection("WizardDatabase")>
Public Class QuaneTecFrontOfficeTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
    End Sub

    <Fact>
    Public Sub NumberButtonsTypeTheQuantityOfTheNextItem()
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              frm.btn_Two.PerformClick()
                              frm.btn_Five.PerformClick()
                              Assert.Equal("25", frm.lblQtyInBuffer.Text)
                          End Using
                      End Sub)
    End Sub

    ' A cashier saved as the user card saves one opens the screen as the login opens it (its Load
    ' reads the cashier's rights) and sells an item by its barcode, paid in cash: the invoice is saved with its line and the item leaves the stock.
    <Fact>
    Public Sub CashierOpensTheSalesScreenAndSellsAnItemByBarcode()
        UserData.AddUser(21, "sara", "1", "Sara", 2, 1, "", "", "", Date.Today, Date.Today, 1, "", 1, 0, 1, 1)
        UserData.AddUserPermission(21, "", "", "", "", "10", "", False, "", False, False, False, False, True, True, "", False, False, False, "", False,
                                   "", False, "", False, "", False, False, False, "", False, False, False, False, False, False, False, False, False,
                                   "", False, "", False, False, False, 0, False, False, False, False, "", "0", 1, 1, False)
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsVisible, IsCombo, CompID, BranchID) VALUES (92, N'Drinks', N'Drinks', 1, 1, 0, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9201', N'9201', N'Sage', N'Sage', 92, 1, 1, 1, 5, 2, 10, 1, 1, 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = POSBuissnes.User.GetUserInformations_ByIDAndPassword(21, "1", 1, 1).Tables(0)
                              frm.Show()
                              Assert.Equal("Sara", frm.cmbCashier.Text)
                              Assert.False(frm.btn_OpenCash.Visible)
                              Assert.True(frm.groupItemPNL.Controls.ContainsKey("92"))
                              frm.tbBarCode.Text = "9201"
                              frm.AddProductToGVByBarcode(False)
                              Assert.Equal(1, frm.nformationOFOrdersGV.Rows.Count)
                              Assert.Equal("Sage", frm.nformationOFOrdersGV.Rows(0).Cells("Col_Column1").Value)
                              Assert.Equal(5.0, CDbl(frm.nformationOFOrdersGV.Rows(0).Cells("Col_Column2").Value))
                              Assert.Equal("5.000 JD", frm.lblSubTotal.Text)
                              ' The same item again from its group's button.
                              CType(frm.groupItemPNL.Controls("92"), Button).PerformClick()
                              CType(frm.itemOfGroupPNL.Controls("btn9201"), Button).PerformClick()
                              Assert.Equal("10.000 JD", frm.lblSubTotal.Text)
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                              frm.btn_Total.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                          End Using
                      End Sub)
        Assert.Equal(10.0, CDbl(db.Scalar("SELECT SUM(Qty * Sell_Price) FROM SlaveInv WHERE Ptoducts_Desc = N'Sage'")))
        Assert.Equal(8.0, CDbl(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_Barcode = N'9201'")))
    End Sub

    ' An order held on a table picked from the free tables comes back from the held tables and is
    ' paid in cash: the invoice is saved and the table is free again.
    <Fact>
    Public Sub OrderHeldOnATableIsRecalledAndPaid()
        File.WriteAllText(Path.Combine(db.Folder, "water.txt"), "0")
        ' The company and branch of the held lines, as the login sets them.
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        POSBuissnes.PrintCrystalReport.r_BranchID = 1
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsVisible, IsCombo, CompID, BranchID) VALUES (94, N'Grill', N'Grill', 1, 1, 0, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9401', N'9401', N'Kofta', N'Kofta', 94, 1, 1, 1, 7, 3, 10, 1, 1, 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.dtCashier = UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              frm.Show()
                              frm.tbBarCode.Text = "9401"
                              frm.AddProductToGVByBarcode(False)
                              Screens.WhenOpen(Of frm_HoldTablesInsert)(Sub(p) p.flpHoldTables.Controls.OfType(Of Button).First(Function(b) CInt(b.Tag) = 7).PerformClick())
                              frm.btn_Hold.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                              Screens.WhenOpen(Of frm_HoldTablesRetrieval)(Sub(r) Screens.Press(r, "H7"))
                              frm.btn_Hold.PerformClick()
                              Assert.Equal("Kofta", frm.nformationOFOrdersGV.Rows(0).Cells("Col_Column1").Value)
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                              frm.btn_Total.PerformClick()
                              Assert.Equal(0, frm.nformationOFOrdersGV.Rows.Count)
                          End Using
                      End Sub)
        Assert.Equal(7.0, CDbl(db.Scalar("SELECT SUM(Qty * Sell_Price) FROM SlaveInv WHERE Ptoducts_Desc = N'Kofta'")))
        Assert.False(CBool(db.Scalar("SELECT Hold_Status FROM Hold_Table WHERE Hold_Number = 7")))
    End Sub
End Class
