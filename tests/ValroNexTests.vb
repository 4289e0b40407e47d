Imports POSDataAccess

' 001 posts a sale from the program's database to the ledger (Acc_Tran_day), as the program's
' transfer to accounting does with New ValroNex.Transaction(ConnectionString, ...).
<Collection("WizardDatabase")>
Public Class ValroNexTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
    End Sub

    <Fact>
    Public Sub SaleIsPostedAsABalancedVoucherAndPostingAgainReplacesIt()
        db.Scalar("INSERT INTO SettingAccount (BranchNo, CashAccount, SalesAccount, Tax16, Vtinv) VALUES (9, 1101, 4101, 2201, 5)")
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, point_No, Branch_No, Company_No, Sell_Date, Sell_Time, Customer_No, payment_type_No, Paid_Value) VALUES (80, 1, 9, 1, '2024-04-02', '2024-04-02 09:30', 1, 1, 20.88)")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, IndexRow, Item_Barcode, Qty, Sell_Price, Tax_Per, Discount_Per) VALUES (80, 1, 9, 1, '1001', 2, 10, 0.16, 0.1)")
        Dim trans As New ValroNex.Transaction(SharedModule.ConStr(False), SharedModule.ConStr(False))
        trans.TransSales(80, 9, New Date(2024, 4, 2), 1, 9)
        trans.TransSales(80, 9, New Date(2024, 4, 2), 1, 9)

        Assert.Equal(3, CInt(db.Scalar("SELECT COUNT(*) FROM Acc_Tran_day WHERE Vo_no = 80 AND VoutcherTypeNo = 5")))
        Assert.Equal(20.88, CDbl(db.Scalar("SELECT Debt FROM Acc_Tran_day WHERE Vo_no = 80 AND AccountDetailNO = '1101'")), 3)
        Assert.Equal(2.88, CDbl(db.Scalar("SELECT Credit FROM Acc_Tran_day WHERE Vo_no = 80 AND AccountDetailNO = '2201'")), 3)
        Assert.Equal(18.0, CDbl(db.Scalar("SELECT Credit FROM Acc_Tran_day WHERE Vo_no = 80 AND AccountDetailNO = '4101'")), 3)
        Assert.Equal(2, CInt(db.Scalar("SELECT COUNT(*) FROM Tbl_TransSale WHERE InvNo = 80 AND IsSale = 1")))
    End Sub

End Class
