Imports System.IO
Imports QuaneTec

' The payment screen, built as the sales screen builds it for an invoice of 25.00 and shown as its
' dialog; each test pays on it as a cashier would and reads what the sales screen reads back.
<Collection("WizardDatabase")>
Public Class QuaneTecPaymentTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        POSBuissnes.PrintCrystalReport.r_BranchID = 1
    End Sub

    ' frmFrontOffice's call: held, F5, salesman, tax, customer, EBT count, before tax, total, EBT
    ' customer, EBT total, call centre, extension, salesman, pharmacy, discount.
    ' An EBT customer's sale (ebt > 0) passes the EBT share and the total before it, as for 1000000.
    Private Function Pay(ByVal act As Action(Of frmPayment2), Optional ByVal customer As Integer = 1, Optional ByVal total As Double = 25.0, Optional ByVal ebt As Double = 0) As frmPayment2
        Dim frm As frmPayment2 = Nothing
        OnSta(Sub()
                  frm = New frmPayment2(False, False, 0, 0D, "Cash customer", ebt.ToString("0.00"), total, total, ebt > 0, ebt, "", "", "0", "0", 0D)
                  frm.nPaymentsType = 1
                  frm.SelectedValueCustomerCombo = customer
                  frm.CashierID = 1
                  WhenOpen(Of frmPayment2)(act)
                  frm.ShowDialog()
              End Sub)
        Return frm
    End Function

    ' Runs act and returns the text of the message that it shows; the message closes by itself.
    Private Function Message(ByVal act As Action) As String
        Dim text As String = Nothing
        WhenOpen(Of frm_Msg)(Sub(m) text = Find(Of Label)(m, "lbl_Msg").Text)
        act()
        Return text
    End Function

    <Fact>
    Public Sub CashOverTheTotalGivesChange()
        Dim frm = Pay(Sub(f) Press(f, "button3", "button0", "btnDone"))
        Assert.True(frm.bIsDoneAndSave)
        Assert.Equal(5.0, frm.returnVlue)
        Assert.Equal(1, frm.DtMultiPayment.Rows.Count)
        Assert.Equal(25.0, CDbl(frm.DtMultiPayment.Rows(0)("PayValue")))
        Assert.Equal(CInt(frmPayment2.PaymentsTypes.Change), frm.nPaymentsType)
    End Sub

    ' Part in cash, the rest by card (no card gateway set): two ways.
    <Fact>
    Public Sub PartThenRestIsMoreThanOneWay()
        Dim left As String = Nothing
        Dim frm = Pay(Sub(f)
                          Press(f, "button1", "button0", "BtnCash")
                          left = Find(Of TextBox)(f, "Txt_payment").Text
                          Find(Of ComboBox)(f, "cmbcreditCardType").SelectedValue = CInt(frmPayment2.PaymentsTypes.Visa)
                          Press(f, "btnDone")
                      End Sub)
        Assert.Equal("15.00", left)
        Assert.True(frm.bIsDoneAndSave)
        Assert.Equal(2, frm.DtMultiPayment.Rows.Count)
        Assert.Equal(CInt(frmPayment2.PaymentsTypes.MoreThanOneWay), frm.nPaymentsType)
    End Sub

    ' With a card gateway account the card is charged; the gateway declines, so the invoice stays
    ' open and unpaid.
    <Fact>
    Public Sub DeclinedCardLeavesTheInvoiceUnpaid()
        db.Scalar("INSERT INTO CardsSettings (AccountID, Comp_ID, BranchID) VALUES ('100200300', 1, 1)")
        Dim shown As String = Nothing
        Try
            Dim frm = Pay(Sub(f)
                              Find(Of ComboBox)(f, "cmbcreditCardType").SelectedValue = CInt(frmPayment2.PaymentsTypes.Visa)
                              shown = Message(Sub() Press(f, "btnDone"))
                              f.Close()
                          End Sub)
            Assert.Equal("Transaction false", shown)
            Assert.False(frm.bIsDoneAndSave)
            Assert.False(CBool(frm.DtMultiPayment.Rows(0)("IsPaid")))
        Finally
            db.Scalar("DELETE FROM CardsSettings")
        End Try
    End Sub

    ' While setting 262 is empty a card may not pay more than is owed: the amount is refused and
    ' nothing is recorded.
    <Fact>
    Public Sub CardOverPaymentIsRefused()
        db.Scalar("UPDATE SettingsProgram SET Status = '' WHERE ID = 263")
        Dim offered As String = Nothing
        Try
            Dim frm = Pay(Sub(f)
                              Find(Of ComboBox)(f, "cmbcreditCardType").SelectedValue = CInt(frmPayment2.PaymentsTypes.Visa)
                              Press(f, "button3", "button0")
                              Message(Sub() Press(f, "btnDone"))
                              offered = Find(Of TextBox)(f, "Txt_payment").Text
                              f.Close()
                          End Sub)
            Assert.Equal("25.00", offered)
            Assert.False(frm.bIsDoneAndSave)
            Assert.Null(frm.DtMultiPayment)
        Finally
            db.Scalar("UPDATE SettingsProgram SET Status = '0' WHERE ID = 263")
        End Try
    End Sub

    ' An EBT customer pays 100 of a sale of 1600 in food stamps; the 1,500.00 left, offered for the
    ' card, is paid whole by it.
    <Fact>
    Public Sub CardPaysTheWholeBalanceLeftAfterFoodStamps()
        Dim frm = Pay(Sub(f)
                          Find(Of ComboBox)(f, "cmbcreditCardType").SelectedValue = CInt(frmPayment2.PaymentsTypes.FoodStamp)
                          Find(Of TextBox)(f, "Txt_payment").Text = "100"
                          Press(f, "Btn_CardReader", "btnDone")
                          If Not f.bIsDoneAndSave Then f.Close()
                      End Sub, 1000000, 1600.0, 100.0)
        Assert.True(frm.bIsDoneAndSave)
        Assert.Equal(1500.0, CDbl(frm.DtMultiPayment.Select("PaymentType = '" & CInt(frmPayment2.PaymentsTypes.Visa) & "'").Single()("PayValue")))
    End Sub

    ' On credit what is left is owed by the customer; the cash customer (1) gets no credit.
    <Fact>
    Public Sub CreditLeavesTheRestOwedByACustomerOnRecord()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, CompID, BranchID) VALUES (78, 'Credit customer', 1, 1)")
        Dim cashCredit As Boolean = True
        Pay(Sub(f)
                Dim credit = Find(Of CheckBox)(f, "CB_Credit")
                credit.Checked = True
                cashCredit = credit.Checked
                f.Close()
            End Sub)
        Dim frm = Pay(Sub(f)
                          Find(Of CheckBox)(f, "CB_Credit").Checked = True
                          Press(f, "btnDone")
                      End Sub, 78)
        Assert.False(cashCredit)
        Assert.True(frm.bIsDoneAndSave)
        Assert.Equal(25.0, CDbl(frm.DtMultiPayment.Rows(0)("PayValue")))
        Assert.Equal(CInt(frmPayment2.PaymentsTypes.Credit), frm.nPaymentsType)
    End Sub
End Class
