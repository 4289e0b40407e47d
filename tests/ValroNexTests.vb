Imports POSDataAccess

' 001 posts to the ledger (Acc_Tran_day, Acc_AccountDetail) as the settings screen's accounting
' page does: New ValroNex.Transaction(ConnectionString, ConnectionStringAccount), a supplier
' copied into the chart of accounts, a cash payment voucher posted for branch 1.
<Collection("WizardDatabase")>
Public Class ValroNexTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
    End Sub

    <Fact>
    Public Sub SupplierAndPaymentVoucherArePostedAndPostingAgainReplacesThem()
        If CInt(db.Scalar("SELECT COUNT(*) FROM SettingAccount WHERE BranchNo = 1")) = 0 Then
            db.Scalar("INSERT INTO SettingAccount (BranchNo, CashAccount, Suppliers) VALUES (1, 1101, 2101)")
        End If
        Dim cash = db.Scalar("SELECT CashAccount FROM SettingAccount WHERE BranchNo = 1").ToString()
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, Sup_Phone1, Acc, CompID, BranchID) VALUES (81, N'Olive Mill', N'0791118181', N'210100081', 1, 1)")
        Dim trans As New ValroNex.Transaction(SharedModule.ConStr(False), Nothing)
        For i = 1 To 2
            Assert.True(trans.TransferSupplier(81, 1, 1))
            trans.TransVoucher(81, New Date(2024, 5, 6), 40.5, 1, 1, "210100081", "", "Olive oil ", "", 1, 1)
        Next

        Assert.Equal("Olive Mill", db.Scalar("SELECT AccountDetailNameAr FROM Acc_AccountDetail WHERE AccountDetailID = '210100081'"))
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Acc_AccountDetail WHERE AccountDetailID = '210100081'")))
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM Acc_Tran_day WHERE Vo_no = 81 AND VoutcherTypeNo = 3")))
        Assert.Equal(40.5, CDbl(db.Scalar("SELECT Credit FROM Acc_Tran_day WHERE Vo_no = 81 AND VoutcherTypeNo = 3 AND AccountDetailNO = '" & cash & "'")), 3)
        Assert.Equal(40.5, CDbl(db.Scalar("SELECT Debt FROM Acc_Tran_day WHERE Vo_no = 81 AND VoutcherTypeNo = 3 AND AccountDetailNO = '210100081'")), 3)
    End Sub

    ' A purchase saved as the purchase screen saves it, with no tax-free card (NULL), is posted
    ' with its cash, tax and purchase lines under the purchases' voucher type, at the price bought
    ' (Sell_Price), not at the item's cost before it (Item_Cost).
    <Fact>
    Public Sub PurchaseSavedWithNoTaxFreeCardIsPostedWithItsThreeLines()
        Assert.True(PurchaseDataAccess.AddNew_MasterPurchase(1, 1, 1, 1, 1, 1, 7, 1, 1, -1, -1, -1, 1, 11.6, 0, "P-36", "", False, New DataTable, False, 3601, 0, False, Date.Today, 0, True, 1, 1))
        db.Scalar("INSERT INTO SlavePurchase (Purchase_No, Item_Barcode, Qty, Item_Cost, Sell_Price, Tax_Per, Discount_Per, CompID, BranchID) VALUES (3601, N'3601', 4, 2, 2.5, 16, 0, 1, 1)")
        Assert.True(New ValroNex.Transaction(SharedModule.ConStr(False), Nothing).TransactionVoucherBtweenDate(3601, 1, 1))
        Dim lines = "FROM Acc_Tran_day WHERE Vo_no = 3601 AND VoutcherTypeNo = (SELECT TOP 1 VtP FROM SettingAccount)"
        Assert.Equal(3, CInt(db.Scalar("SELECT COUNT(*) " & lines)))
        Assert.Equal(1.6, CDbl(db.Scalar("SELECT Debt " & lines & " AND TranNumber = 1")), 3)
    End Sub

End Class
