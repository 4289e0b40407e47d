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

End Class
