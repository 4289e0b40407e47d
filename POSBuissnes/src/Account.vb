''' <summary>
''' Forwards account-settings, purchase, invoice, voucher and day-journal requests to
''' POSDataAccess.AccountDataAccess without adding logic of its own. Most calls append the shared
''' PrintCrystalReport.r_CompID and r_BranchID, so those values must be set before use or rows from
''' another company or branch are read or written. The settings methods take BranchNo from the
''' caller instead, and some methods pass no company or branch at all. Every member here is Shared.
''' Two methods build an AccountDataAccess instance because the journal insert they call is an
''' instance member.
''' </summary>
Public Class Account
         
    ''' <summary>
    ''' PurchaseNo has no declared type, so it arrives as Object and passes to the data layer
    ''' unchecked. The Object result is whatever the data layer returns.
    ''' </summary>
    Public Shared Function DeletPurchaseTrans(ByVal PurchaseNo) As Object
        Return (POSDataAccess.AccountDataAccess.DeletPurchaseTrans(PurchaseNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID))
    End Function
    ''' <summary>
    ''' Passes Vono and VtP with the purchase number, scoped to the current company and branch. The
    ''' Integer result comes straight from the data layer.
    ''' </summary>
    Public Shared Function InsertPurchaseTrans(ByVal PurchaseNo As Integer, ByVal Vono As Integer, ByVal VtP As Integer) As Integer
        Return (POSDataAccess.AccountDataAccess.InsertPurchaseTrans(PurchaseNo, Vono, VtP, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID))
    End Function
    Public Shared Function GetPurchaseTrans(ByVal PurchaseNo) As DataTable
        Return (POSDataAccess.AccountDataAccess.GetPurchaseTrans(PurchaseNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID))
    End Function


    Public Shared Function GetVt() As DataTable
        Return (POSDataAccess.AccountDataAccess.GetVt(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID))
    End Function


    ''' <summary>
    ''' Makes the same unscoped call as GetMaxReturnInvoicenoTrans below, so the two methods return
    ''' identical results.
    ''' </summary>
    Public Shared Function GetMaxReturnInvoicenoTransAction() As DataTable
        Return POSDataAccess.AccountDataAccess.GetMaxReturnInvoicenoTrans
    End Function

    Public Shared Function GetMaxReturnInvoicenoTrans() As DataTable
        Return POSDataAccess.AccountDataAccess.GetMaxReturnInvoicenoTrans
    End Function

    ''' <summary>
    ''' Looks up the return invoice by both sale date and invoice number within the current company
    ''' and branch.
    ''' </summary>
    Public Shared Function GetTotalReturninvoice(ByVal Sell_Date As DateTime, ByVal InvoiceNo As Integer) As DataTable
        Return POSDataAccess.AccountDataAccess.GetTotalReturninvoice(Sell_Date, InvoiceNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Unlike the return-invoice totals, this call passes no company or branch, so any scoping
    ''' depends on the data layer.
    ''' </summary>
    Public Shared Function GetMaxInvoicenoTransAction() As DataTable
        Return POSDataAccess.AccountDataAccess.GetMaxInvoicenoTrans
    End Function
    Public Shared Function GetAllSettingAccount() As DataSet
        Return (POSDataAccess.AccountDataAccess.GetAllSettingAccount(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID))
    End Function
    ''' <summary>
    ''' No return type is declared, so the method returns Object. It calls AddMaxWhenTransAccount
    ''' without company or branch.
    ''' </summary>
    Public Shared Function SaveTransActionDetails(ByVal MaxInvoiceno As Integer, ByVal DateTrans As DateTime, ByVal UserID As Integer)
        Return POSDataAccess.AccountDataAccess.AddMaxWhenTransAccount(MaxInvoiceno, DateTrans, UserID)
    End Function
    ''' <summary>
    ''' Here the branch comes from the BranchNo argument rather than r_BranchID, and no company ID
    ''' is passed.
    ''' </summary>
    Public Shared Function GetMaxAccount(ByVal BranchNo As Integer) As Integer
        Return (POSDataAccess.AccountDataAccess.GetMaxAccount(BranchNo))
    End Function
    Public Shared Function FillDataAccount(ByVal BranchNo As Integer) As DataTable
        Return (POSDataAccess.AccountDataAccess.FillDataAccount(BranchNo))
    End Function
    ''' <summary>
    ''' UpdateAccount and InsertAccount share this 22-parameter list and forward it in the same
    ''' order. Twenty of the parameters are Strings, so a swapped pair still compiles and would
    ''' silently store one account under another's slot.
    ''' </summary>
    Public Shared Function UpdateAccount(ByVal cmb_Cash As String, ByVal Cmb_Sales As String, ByVal cmb_Purchase As String, ByVal Cmb_SaleReturn As String, ByVal cmb_PurchaseReturn As String, ByVal Cmb_Customers As String, _
    ByVal Cmb_Tax0 As String, ByVal Cmb_Suppliers As String, ByVal Cmb_Tax4 As String, ByVal Cmb_Discount As String, ByVal Cmb_Tax8 As String, ByVal Cmb_Services As String, ByVal Cmb_Tax16 As String, ByVal Cmb_Cards As String,
    ByVal Cmb_Vtinv As String, ByVal CmbVtP As String, ByVal CmbVtRinv As String, ByVal CmbVtRP As String, ByVal VtRecipt As String, ByVal VtPay As String, ByVal BranchNo As Integer, ByVal OutPurchase As Integer) As Object
        Return (POSDataAccess.AccountDataAccess.UpdateAccount(cmb_Cash, Cmb_Sales, cmb_Purchase, Cmb_SaleReturn, cmb_PurchaseReturn, Cmb_Customers, Cmb_Tax0, Cmb_Suppliers, Cmb_Tax4, Cmb_Discount, Cmb_Tax8, Cmb_Services, Cmb_Tax16, Cmb_Cards, Cmb_Vtinv, CmbVtP, CmbVtRinv, CmbVtRP, VtRecipt, VtPay, Branchno, OutPurchase))
    End Function
    Public Shared Function InsertAccount(ByVal cmb_Cash As String, ByVal Cmb_Sales As String, ByVal cmb_Purchase As String, ByVal Cmb_SaleReturn As String, ByVal cmb_PurchaseReturn As String, ByVal Cmb_Customers As String, _
  ByVal Cmb_Tax0 As String, ByVal Cmb_Suppliers As String, ByVal Cmb_Tax4 As String, ByVal Cmb_Discount As String, ByVal Cmb_Tax8 As String, ByVal Cmb_Services As String, ByVal Cmb_Tax16 As String, ByVal Cmb_Cards As String,
  ByVal Cmb_Vtinv As String, ByVal CmbVtP As String, ByVal CmbVtRinv As String, ByVal CmbVtRP As String, ByVal VtRecipt As String, ByVal VtPay As String, ByVal BranchNo As Integer, ByVal OutPurchase As Integer) As Object
        Return (POSDataAccess.AccountDataAccess.InsertAccount(cmb_Cash, Cmb_Sales, cmb_Purchase, Cmb_SaleReturn, cmb_PurchaseReturn, Cmb_Customers, Cmb_Tax0, Cmb_Suppliers, Cmb_Tax4, Cmb_Discount, Cmb_Tax8, Cmb_Services, Cmb_Tax16, Cmb_Cards, Cmb_Vtinv, CmbVtP, CmbVtRinv, CmbVtRP, VtRecipt, VtPay, Branchno, OutPurchase))
    End Function

    ''' <summary>
    ''' The parameters are untyped Object, so type errors only appear when the data layer converts
    ''' them. A fresh instance is created per call.
    ''' </summary>
    Public Shared Function InsertInTranDayDebitInv(ByVal TranNumber, ByVal AccountDetailNODebit, ByVal AccountDetailNOInv, ByVal AccountDetailNOTax, ByVal Debt, ByVal CreditInv, ByVal CreditTax, ByVal Subject, ByVal VoutcherTypeNo, ByVal Vo_no) As Integer
        Dim accountData As POSDataAccess.AccountDataAccess = New POSDataAccess.AccountDataAccess
        Return accountData.InsertInTranDayDebitInv(TranNumber, AccountDetailNODebit, AccountDetailNOInv, AccountDetailNOTax, Debt, CreditInv, CreditTax, Subject, VoutcherTypeNo, Vo_no, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Reuses InsertInTranDayDebitInv by position. Credit fills the slot that receives Debt there,
    ''' AccountDetailNOVou and DebtVou take the invoice positions, and DebtTax takes CreditTax's
    ''' position.
    ''' </summary>
    Public Shared Function InsertInTranDayCreditVou(ByVal TranNumber, ByVal AccountDetailNOCredit, ByVal AccountDetailNOVou, ByVal AccountDetailNOTax, ByVal Credit, ByVal DebtVou, ByVal DebtTax, ByVal Subject, ByVal VoutcherTypeNo, ByVal Vo_no) As Integer
        Dim accountData As POSDataAccess.AccountDataAccess = New POSDataAccess.AccountDataAccess
        Return accountData.InsertInTranDayDebitInv(TranNumber, AccountDetailNOCredit, AccountDetailNOVou, AccountDetailNOTax, Credit, DebtVou, DebtTax, Subject, VoutcherTypeNo, Vo_no, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetTotalinvoice(ByVal Sell_Date As DateTime, ByVal InvoiceNo As Integer) As DataTable
        Return POSDataAccess.AccountDataAccess.GetTotalinvoice(Sell_Date, InvoiceNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Returns the highest voucher number for one voucher type within the current company and
    ''' branch.
    ''' </summary>
    Public Shared Function GetMaxVo(ByVal VoutcherTypeNo As Integer) As Integer
        Return POSDataAccess.AccountDataAccess.GetMaxVo(VoutcherTypeNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetMaxVodate() As DateTime
        Return POSDataAccess.AccountDataAccess.GetMaxVodate(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Runs with no company or branch and simply relays the data layer's Boolean.
    ''' </summary>
    Public Shared Function TestConn() As Boolean
        Return POSDataAccess.AccountDataAccess.TestConn()
    End Function
    ''' <summary>
    ''' Vo_no, Vo_Date, vo_Type and Total are untyped. The current company and branch are added to
    ''' them.
    ''' </summary>
    Public Shared Function InsertIAction(ByVal Vo_no, ByVal Vo_Date, ByVal vo_Type, ByVal Total) As Integer
        Return POSDataAccess.AccountDataAccess.InsertIAction(Vo_no, Vo_Date, vo_Type, Total, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Returns a DateTime scoped to the current company and branch, in the same way as
    ''' GetMaxVodate.
    ''' </summary>
    Public Shared Function GetMaxTranDay() As DateTime
        Return POSDataAccess.AccountDataAccess.GetMaxTranDay(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetSetting(ByVal BranchNo As Integer) As DataTable
        Return POSDataAccess.AccountDataAccess.GetSetting(BranchNo)
    End Function
    ''' <summary>
    ''' Unlike the other journal inserts, this call sends no r_CompID or r_BranchID. The caller
    ''' supplies the setting account numbers and passes Month and Year separately from Sell_Date.
    ''' </summary>
    Public Shared Function InsertTranDay(ByVal InvNO, ByVal SettingVtinv, ByVal SettingCashAccount, ByVal Sell_Date, ByVal PaidValue, ByVal Month, ByVal Year, ByVal SettingTax16, ByVal Tax, ByVal SettingSalesAccount, ByVal Tot) As Integer
        Return POSDataAccess.AccountDataAccess.InsertTranDay(InvNO, SettingVtinv, SettingCashAccount, Sell_Date, PaidValue, Month, Year, SettingTax16, Tax, SettingSalesAccount, Tot)
    End Function
End Class
