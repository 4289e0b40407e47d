/*
 * Posts point-of-sale sales, returns, purchases and payment vouchers into an accounting ledger as
 * balanced debit and credit rows, and copies suppliers into the ledger's account table. Each
 * posting method reads a document and its branch's SettingAccounts row through DBPOS, queues
 * Acc_Tran_day rows for one voucher type and number on DBAcc, then submits. Most posting methods
 * first delete the rows already held under that voucher, so posting again replaces it. Posted
 * sales and returns are logged in Tbl_TransSales, and the highest logged number decides what
 * SalesAll, SalesAllInv and RSalesAll list. Both contexts are shared fields, so changes one call
 * leaves unsubmitted go out with the next submit.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Linq;

namespace ValroNex
{
    /// <summary>
    /// Keeps one POS context and one ledger context for its whole lifetime. Every public method
    /// uses these same instances, so entities loaded or queued in one call are still tracked in
    /// later calls on the same object.
    /// </summary>
    public class Transaction
    {
        /// <summary>
        /// Ledger context. Inserts and deletes queued on it wait until SubmitChanges, which sends
        /// everything pending at once, including leftovers from an earlier call. TransferSupplier
        /// swaps in a new instance after a failure.
        /// </summary>
        DBAccUpdateDataContext DBAcc = null;
        /// <summary>
        /// POS context. It is the source of invoices, returns, purchases, suppliers, branch
        /// settings and the two posting logs.
        /// </summary>
        DBPOSDataContext DBPOS = null;
        /// <summary>
        /// Kept so FixPurchaseWithOutTax and TransferSupplier can open fresh contexts on the same
        /// connection string the constructor used.
        /// </summary>
        string _CSPOS;
        /// <summary>
        /// Collects one entry for each exception caught in TransactionVoucher or
        /// TransactionVoucherBtweenDate: the voucher number, then the message, each followed by two
        /// spaces. It starts null, and the first concatenation simply yields the new text.
        /// </summary>
        string ErrorTrans;

        /// <summary>
        /// Both contexts are created from CSPOS, so the ledger tables and the POS tables are both
        /// reached through the connection that string names.
        /// </summary>
        public Transaction(string CSPOS,string CSAcc)
        {
            DBAcc = new DBAccUpdateDataContext(CSPOS);
            DBPOS = new DBPOSDataContext(CSPOS);
            _CSPOS = CSPOS;
        }

        /// <summary>
        /// Inserts a row with every property at its default value and submits straight away. The
        /// submit also sends anything already pending on DBAcc.
        /// </summary>
        public void AddAccount()
        {
            Acc_AccountDetail Acc = new Acc_AccountDetail();
            DBAcc.Acc_AccountDetails.InsertOnSubmit(Acc);
            DBAcc.SubmitChanges();
        }

        /// <summary>
        /// Returns the next free voucher number for one voucher type within a company and branch:
        /// the highest Vo_no plus one, so an existing maximum of 41 gives 42. When no row matches,
        /// or the query fails for any other reason, the catch returns 1. That makes 1 the first
        /// number of a new type.
        /// </summary>
        int GetMax(int VoucherNo,int CompID,int BranchID)
        {
            try
            {
                // The cast to int makes Max non-nullable, so an empty match raises an exception
                // instead of yielding null. That exception is what sends the empty case to the
                // catch.
                var _GetMax = (from trn in DBAcc.Acc_Tran_days
                               where trn.VoutcherTypeNo == Convert.ToInt32(VoucherNo) && trn.CompanyID == CompID && trn.BranchID == BranchID
                               select (int)trn.Vo_no).Max();
                return _GetMax + 1;
            }
            catch
            {
                return 1;
            }
        }

        /// <summary>
        /// Posts one sales invoice as three ledger rows under voucher type Setting.Vtinv, numbered
        /// with the invoice number itself. The cash account is debited with net plus tax, the tax
        /// account is credited with the tax, and the sales account is credited with the net. Rows
        /// already held under that number and type are removed first, so posting an invoice again
        /// replaces its voucher. A Tbl_TransSales row then marks the invoice as posted.
        /// </summary>
        public void TransSales(int InvoiceNo, int BranchNo, DateTime DateSales, int CompID, int BranchID)
        {
            var Invoice = DBPOS.MasterInvoices.Where(x => x.Invoice_No == InvoiceNo && x.Branch_No == BranchNo).FirstOrDefault();
            var SlaveInvs = DBPOS.SlaveInvs.Where(x => x.Inv_No == InvoiceNo && x.BranchNo == BranchNo).ToList();
            // SingleOrDefault allows at most one settings row per branch; a second row for the
            // same branch makes it throw InvalidOperationException.
            var Setting = DBPOS.SettingAccounts.Where(x => x.BranchNo == BranchNo).SingleOrDefault();

            // Net after discount, rounded to 3 decimals. Discount_Per and Tax_Per are applied as
            // fractions here, not divided by 100 as in the purchase methods. For example, Qty 2 at
            // Sell_Price 50 with Discount_Per 0.1 gives 2 × 50 × 0.9 = 90.
            var SumTaxT = Math.Round((double)SlaveInvs.Sum(SlaveInv => SlaveInv.Qty * SlaveInv.Sell_Price * (1 - SlaveInv.Discount_Per)),3);
            // Tax on the discounted net, rounded separately: with Tax_Per 0.16 the example gives
            // 90 × 0.16 = 14.4.
            var taxValue = Math.Round((double)SlaveInvs.Sum(SlaveInv => SlaveInv.Qty * SlaveInv.Sell_Price * (1 - SlaveInv.Discount_Per) * SlaveInv.Tax_Per),3);
            // Existing rows are matched only by invoice number and voucher type, with no company
            // or branch filter.
            var _ChkRecords = DBAcc.Acc_Tran_days.Where(x => x.Vo_no == InvoiceNo && x.VoutcherTypeNo == Setting.Vtinv).ToList();
            // Built from the two already rounded sums, 90 + 14.4 = 104.4, so the debit row matches
            // the two credit rows.
            var Total = SumTaxT + taxValue;
            // The old rows are deleted and committed on their own, before any new row is built, so
            // the removal stands even if a later step throws.
            DBAcc.Acc_Tran_days.DeleteAllOnSubmit(_ChkRecords);
            DBAcc.SubmitChanges();

            if (Setting != null)
            {
                var _VoucherNo = GetMax((int)Setting.Vtinv,CompID,BranchID);

                // Row 0: the cash account takes the full amount as a debit. TranNumber numbers the
                // rows within the voucher as 0, 1 and 2.
                Acc_Tran_day Acc0 = new Acc_Tran_day();
                Acc0.TranNumber = 0;
                Acc0.AccountDetailNO = Convert.ToString(Setting.CashAccount);
                Acc0.VoutcherTypeNo = Convert.ToInt32(Setting.Vtinv);
                // Vo_no is the invoice number, which is also what the deletion above searches for,
                // so the next posting of this invoice finds these rows.
                Acc0.Vo_no = Invoice.Invoice_No;
                // The voucher date, month and year all come from the invoice's Sell_Date.
                Acc0.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                Acc0.Debt = Total;
                Acc0.Credit = 0;
                Acc0.C_Debt = 0;
                Acc0.C_Credit = 0;
                Acc0.Subject = " مبيعات رقم " + InvoiceNo.ToString();
                Acc0.CostCenter = 0;
                Acc0.TranType = 0;
                Acc0.SalesMan = 0;
                Acc0.Fix = 0;
                Acc0.cname = "";
                Acc0.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                Acc0.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                Acc0.FixMonth = 0;
                Acc0.CurrancyID = 1;
                Acc0.CConverter = 0;
                Acc0.TranStatusID = 1;
                Acc0.UserTypeID = 1;
                // Rows from sales, returns, TransPurchase and payment vouchers carry this user
                // name. The purchase postings built from detail lines use POS Purchase instead.
                Acc0.UserName = "POS Trans";
                Acc0.CompanyID = CompID;
                Acc0.BranchID = BranchID;
                DBAcc.Acc_Tran_days.InsertOnSubmit(Acc0);



                // Row 1: the account held in Setting.Tax16 is credited with the tax, 14.4 in the
                // example.
                Acc_Tran_day Acc = new Acc_Tran_day();
                Acc.TranNumber = 1;
                Acc.AccountDetailNO = Convert.ToString(Setting.Tax16);
                Acc.VoutcherTypeNo = Convert.ToInt32(Setting.Vtinv);
                Acc.Vo_no = Invoice.Invoice_No;
                Acc.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                Acc.Debt = 0;
                Acc.Credit = taxValue;
                Acc.C_Debt = 0;
                Acc.C_Credit = 0;
                Acc.Subject = " مبيعات  رقم " + InvoiceNo.ToString();
                Acc.CostCenter = 0;
                Acc.TranType = 0;
                Acc.SalesMan = 0;
                Acc.Fix = 0;
                Acc.cname = "";
                Acc.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                Acc.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                Acc.FixMonth = 0;
                Acc.CurrancyID = 1;
                Acc.CConverter = 0;
                Acc.TranStatusID = 1;
                Acc.UserTypeID = 1;
                Acc.CompanyID = CompID;
                Acc.BranchID = BranchID;
                Acc.UserName = "POS Trans";
               
                DBAcc.Acc_Tran_days.InsertOnSubmit(Acc);

                // Row 2: the sales account is credited with the net, 90 in the example. Together
                // with row 1 this matches the debit of row 0.
                Acc_Tran_day Acc2 = new Acc_Tran_day();
                Acc2.TranNumber = 2;
                Acc2.AccountDetailNO = Convert.ToString(Setting.SalesAccount);
                Acc2.VoutcherTypeNo = Convert.ToInt32(Setting.Vtinv);
                Acc2.Vo_no = Invoice.Invoice_No;
                Acc2.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                Acc2.Debt = 0;
                Acc2.Credit = SumTaxT;
                Acc2.C_Debt = 0;
                Acc2.C_Credit = 0;
                Acc2.Subject = " مبيعات  رقم " + InvoiceNo.ToString();
                Acc2.CostCenter = 0;
                Acc2.TranType = 0;
                Acc2.SalesMan = 0;
                Acc2.Fix = 0;
                Acc2.cname = "";
                Acc2.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                Acc2.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                Acc2.FixMonth = 0;
                Acc2.CurrancyID = 1;
                Acc2.CConverter = 0;
                Acc2.TranStatusID = 1;
                Acc2.UserTypeID = 1;
                Acc2.UserName = "POS Trans";
                Acc2.CompanyID = CompID;
                Acc2.BranchID = BranchID;
                DBAcc.Acc_Tran_days.InsertOnSubmit(Acc2);

                // Log entry that marks the invoice as posted. Its ID is the current row count plus
                // one, so a table holding 57 rows gives 58; the ID is not taken from the highest
                // existing ID. IsSale true puts the entry among those SalesAll and SalesAllInv
                // search for the highest posted invoice number. TranNumber here holds the voucher
                // type, not a row number.
                var transSale = new Tbl_TransSale
                {
                    ID = DBPOS.Tbl_TransSales.Count() + 1,
                    BranchID = BranchNo,
                    FromDate = Invoice.Sell_Date,
                    InvNo = InvoiceNo,
                    IsSale = true,
                    Vono = Invoice.Invoice_No,
                    TranNumber = (double)Setting.Vtinv
                };
                
                DBPOS.Tbl_TransSales.InsertOnSubmit(transSale);
                // The ledger is committed before the log. If the log submit then fails, the
                // invoice has ledger rows but no log entry, so SalesAll lists it again. A second
                // TransSales then replaces its rows rather than doubling them.
                DBAcc.SubmitChanges();
                DBPOS.SubmitChanges();
            }
        }

        /// <summary>
        /// Posts a sales return under voucher type Setting.VtRinv with a fresh number from GetMax.
        /// Cash is credited with the gross refund, the tax account is debited with the difference
        /// between gross and net, and the returns account is debited with the net. Nothing is
        /// deleted first, so each call adds a new voucher with the next number. The return is then
        /// logged in Tbl_TransSales with IsSale false.
        /// </summary>
        public void TransReturnSales(int InvoiceNo, int BranchNo, DateTime DateSales, int CompID, int BranchID)
        {
            var Invoice = DBPOS.MasterReturnsProducts.Where(x => x.Master_No == InvoiceNo && x.Branch_No == BranchNo).FirstOrDefault();
            // Detail rows are reached through their master's Master_No together with the detail
            // row's own BranchNo.
            var SlaveInvs = DBPOS.SlaveReturnsProducts.Where(x => x.MasterReturnsProduct.Master_No == InvoiceNo && x.BranchNo == BranchNo).ToList();
            var Setting = DBPOS.SettingAccounts.Where(x => x.BranchNo == BranchNo).SingleOrDefault();
            // Gross refund per line: the net after discount, with tax and service charge then
            // applied on top, all rates as fractions. For example, Qty 2 at Sell_Price 10 with
            // Discount_Per 0.1, Tax_Per 0.16 and Service_Per 0 gives 2 × 10 × 0.9 × 1.16 × 1 =
            // 20.88.
            var Total = Math.Round((double)SlaveInvs.Sum(SlaveInv => SlaveInv.Qty * SlaveInv.Sell_Price* (1 - SlaveInv.Discount_Per)* (1 + SlaveInv.Tax_Per)* (1 + SlaveInv.Service_Per)),3);
            // The discount amount: 2 × 10 × 0.1 = 2 in the example.
            var TotalDiscount = Math.Round((double)SlaveInvs.Sum(SlaveInv => SlaveInv.Qty * SlaveInv.Sell_Price * SlaveInv.Discount_Per),3);
            // Net refund: the gross of 20 less the discount of 2, giving 18 in the example.
            var SumTaxT = Math.Round((double)SlaveInvs.Sum(SlaveInv => SlaveInv.Qty * SlaveInv.Sell_Price),3) - TotalDiscount;

            if (Setting != null)
            {
                // One number from GetMax serves all three rows and the log entry. The return's own
                // number appears only in Subject and in the log's InvNo.
                var _VoucherNo = GetMax((int)Setting.VtRinv,CompID,BranchID);

                // Row 0 credits cash, the opposite side from the sales posting.
                Acc_Tran_day Acc0 = new Acc_Tran_day();
                Acc0.TranNumber = 0;
                Acc0.AccountDetailNO = Convert.ToString(Setting.CashAccount);
                Acc0.VoutcherTypeNo = Convert.ToInt32(Setting.VtRinv);
                Acc0.Vo_no = _VoucherNo;
                Acc0.Vo_date = Convert.ToDateTime(Invoice.Return_Date);
                Acc0.Debt = 0;
                Acc0.Credit = Total;
                Acc0.C_Debt = 0;
                Acc0.C_Credit = 0;
                Acc0.Subject = " مردود مبيعات رقم " + InvoiceNo.ToString();
                Acc0.CostCenter = 0;
                Acc0.TranType = 0;
                Acc0.SalesMan = 0;
                Acc0.Fix = 0;
                Acc0.cname = "";
                Acc0.Month = Convert.ToDateTime(Invoice.Return_Date).Month;
                Acc0.Year = Convert.ToDateTime(Invoice.Return_Date).Year;
                Acc0.FixMonth = 0;
                Acc0.CurrancyID = 1;
                Acc0.CConverter = 0;
                Acc0.TranStatusID = 1;
                Acc0.UserTypeID = 1;
                Acc0.UserName = "POS Trans";
                Acc0.CompanyID = CompID;
                Acc0.BranchID = BranchID;
                DBAcc.Acc_Tran_days.InsertOnSubmit(Acc0);



                Acc_Tran_day Acc = new Acc_Tran_day();
                Acc.TranNumber = 1;
                Acc.AccountDetailNO = Convert.ToString(Setting.Tax16);
                Acc.VoutcherTypeNo = Convert.ToInt32(Setting.VtRinv);
                Acc.Vo_no = _VoucherNo;
                Acc.Vo_date = Convert.ToDateTime(Invoice.Return_Date);
                // Gross minus net, 20.88 − 18 = 2.88 in the example. Any service charge lands in
                // this row too: with Service_Per 0.1 the gross is 22.968 and this debit is 4.968.
                // Rows 1 and 2 together equal the credit of row 0.
                Acc.Debt = Total - SumTaxT;
                Acc.Credit = 0;
                Acc.C_Debt = 0;
                Acc.C_Credit = 0;
                Acc.Subject = " مردود مبيعات رقم " + InvoiceNo.ToString();
                Acc.CostCenter = 0;
                Acc.TranType = 0;
                Acc.SalesMan = 0;
                Acc.Fix = 0;
                Acc.cname = "";
                Acc.Month = Convert.ToDateTime(Invoice.Return_Date).Month;
                Acc.Year = Convert.ToDateTime(Invoice.Return_Date).Year;
                Acc.FixMonth = 0;
                Acc.CurrancyID = 1;
                Acc.CConverter = 0;
                Acc.TranStatusID = 1;
                Acc.UserTypeID = 1;
                Acc.UserName = "POS Trans";
                Acc.CompanyID = CompID;
                Acc.BranchID = BranchID;
                DBAcc.Acc_Tran_days.InsertOnSubmit(Acc);

                Acc_Tran_day Acc2 = new Acc_Tran_day();
                Acc2.TranNumber = 2;
                // Row 2 debits the returns account with the net, 18 in the example.
                Acc2.AccountDetailNO = Convert.ToString(Setting.RSalesAccount);
                Acc2.VoutcherTypeNo = Convert.ToInt32(Setting.VtRinv);
                Acc2.Vo_no = _VoucherNo;
                Acc2.Vo_date = Convert.ToDateTime(Invoice.Return_Date);
                Acc2.Debt = SumTaxT;
                Acc2.Credit = 0;
                Acc2.C_Debt = 0;
                Acc2.C_Credit = 0;
                Acc2.Subject = " مردود مبيعات رقم " + InvoiceNo.ToString();
                Acc2.CostCenter = 0;
                Acc2.TranType = 0;
                Acc2.SalesMan = 0;
                Acc2.Fix = 0;
                Acc2.cname = "";
                Acc2.Month = Convert.ToDateTime(Invoice.Return_Date).Month;
                Acc2.Year = Convert.ToDateTime(Invoice.Return_Date).Year;
                Acc2.FixMonth = 0;
                Acc2.CurrancyID = 1;
                Acc2.CConverter = 0;
                Acc2.TranStatusID = 1;
                Acc2.UserTypeID = 1;
                Acc2.UserName = "POS Trans";
                Acc2.CompanyID = CompID;
                Acc2.BranchID = BranchID;
                DBAcc.Acc_Tran_days.InsertOnSubmit(Acc2);

                // Logged with the voucher number from GetMax. IsSale false makes RSalesAll count
                // this return among the posted ones, and the ID is again the row count plus one.
                var transSale = new Tbl_TransSale
                {
                    ID = DBPOS.Tbl_TransSales.Count() + 1,
                    BranchID = BranchNo,
                    FromDate = Invoice.Return_Date,
                    InvNo = InvoiceNo,
                    IsSale = false,
                    Vono = _VoucherNo,
                    TranNumber = (double)Setting.VtRinv
                };
                

                DBPOS.Tbl_TransSales.InsertOnSubmit(transSale);
                // Ledger first, then log, in the same order as TransSales.
                DBAcc.SubmitChanges();
                DBPOS.SubmitChanges();


              
            }
        }

        /// <summary>
        /// Formats a supplier number as five digits with leading zeros: 42 gives 00042, while
        /// 123456 keeps all six digits. TransactionVoucher applies the same format when it appends
        /// a supplier number to Setting.Suppliers.
        /// </summary>
        public string SupplierAcc(int SupplierID)
        {
            return SupplierID.ToString("00000");
        }

        /// <summary>
        /// Posts a purchase from amounts the caller supplies rather than computing them from detail
        /// lines. Debit goes to the purchase account and Tax to the Tax0 account, both as debits,
        /// and Credit goes to cash. The rows balance only when Credit equals Debit plus Tax, for
        /// example 90 + 14.4 = 104.4. With IsAdd true, a new voucher number comes from GetMax and
        /// is recorded in Tbl_PurchaseTrans. With IsAdd false, the recorded number is reused and
        /// its rows are replaced. Returns false when the branch has no settings row.
        /// </summary>
        public bool TransPurchase(int InvoiceNo, int BranchNo, DateTime DateSales, double Debit, double Credit, double Tax,bool IsAdd, int CompID, int BranchID)
        {
            if (IsAdd)
            {
                // A second purchase with the same number and branch makes SingleOrDefault throw.
                var Invoice = DBPOS.MasterPurchases.Where(x => x.Purchase_No == InvoiceNo && x.Branch_No == BranchNo).SingleOrDefault();
                var SlaveInvs = DBPOS.SlavePurchases.Where(x => x.Purchase_No == InvoiceNo).SingleOrDefault();
                var Setting = DBPOS.SettingAccounts.Where(x => x.BranchNo == BranchNo).SingleOrDefault();

                if (Setting != null)
                {
                    // A new number for voucher type VtP within the company and branch. It is
                    // stored in Tbl_PurchaseTrans below so the update path can find this voucher
                    // again.
                    var _VoucherNo = GetMax((int)Setting.VtP,CompID,BranchID);
                    // Rows on this path all carry TranNumber 0 and set no CompanyID or BranchID.
                    Acc_Tran_day Acc0 = new Acc_Tran_day();
                    Acc0.TranNumber = 0;
                    Acc0.AccountDetailNO = Convert.ToString(Setting.PurchaseAccount);
                    Acc0.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc0.Vo_no = _VoucherNo;
                    Acc0.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                    Acc0.Debt = Debit;
                    Acc0.Credit = 0;
                    Acc0.C_Debt = 0;
                    Acc0.C_Credit = 0;
                    Acc0.Subject = " مبيعات رقم " + InvoiceNo.ToString();
                    Acc0.CostCenter = 0;
                    Acc0.TranType = 0;
                    Acc0.SalesMan = 0;
                    Acc0.Fix = 0;
                    Acc0.cname = "";
                    Acc0.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                    Acc0.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                    Acc0.FixMonth = 0;
                    Acc0.CurrancyID = 1;
                    Acc0.CConverter = 0;
                    Acc0.TranStatusID = 1;
                    Acc0.UserTypeID = 1;
                    Acc0.UserName = "POS Trans";
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc0);





                    Acc_Tran_day Acc = new Acc_Tran_day();
                    Acc.TranNumber = 0;
                    Acc.AccountDetailNO = Convert.ToString(Setting.Tax0);
                    Acc.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc.Vo_no = _VoucherNo;
                    Acc.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                    Acc.Debt = Tax;
                    Acc.Credit = 0;
                    Acc.C_Debt = 0;
                    Acc.C_Credit = 0;
                    Acc.Subject = " مبيعات رقم " + InvoiceNo.ToString();
                    Acc.CostCenter = 0;
                    Acc.TranType = 0;
                    Acc.SalesMan = 0;
                    Acc.Fix = 0;
                    Acc.cname = "";
                    Acc.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                    Acc.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                    Acc.FixMonth = 0;
                    Acc.CurrancyID = 1;
                    Acc.CConverter = 0;
                    Acc.TranStatusID = 1;
                    Acc.UserTypeID = 1;
                    Acc.UserName = "POS Trans";
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc);

                    Acc_Tran_day Acc2 = new Acc_Tran_day();
                    Acc2.TranNumber = 0;
                    Acc2.AccountDetailNO = Convert.ToString(Setting.CashAccount);
                    Acc2.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc2.Vo_no = _VoucherNo;
                    Acc2.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                    Acc2.Debt = 0;
                    Acc2.Credit = Credit;
                    Acc2.C_Debt = 0;
                    Acc2.C_Credit = 0;
                    Acc2.Subject = " مبيعات رقم " + InvoiceNo.ToString();
                    Acc2.CostCenter = 0;
                    Acc2.TranType = 0;
                    Acc2.SalesMan = 0;
                    Acc2.Fix = 0;
                    Acc2.cname = "";
                    Acc2.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                    Acc2.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                    Acc2.FixMonth = 0;
                    Acc2.CurrancyID = 1;
                    Acc2.CConverter = 0;
                    Acc2.TranStatusID = 1;
                    Acc2.UserTypeID = 1;
                    Acc2.UserName = "POS Trans";
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc2);

                    // Maps the purchase number to its voucher number and type. The IsAdd false
                    // path looks this entry up to locate the rows to replace.
                    var purchaseTran = new Tbl_PurchaseTran
                    {
                        Vo_no = _VoucherNo,
                        VtP = Setting.VtP,
                        PurchaseNo = InvoiceNo
                    };
                    

                    DBPOS.Tbl_PurchaseTrans.InsertOnSubmit(purchaseTran);
                    // POS is committed before the ledger here, the reverse of the sales order. If
                    // the ledger submit fails, the mapping is already committed without its ledger
                    // rows.
                    DBPOS.SubmitChanges();
                    DBAcc.SubmitChanges();
                    
                    return true;
                }
                return false;
            }
            else
            {
                var Invoice = DBPOS.MasterPurchases.Where(x => x.Purchase_No == InvoiceNo && x.Branch_No == BranchNo).SingleOrDefault();
                var SlaveInvs = DBPOS.SlavePurchases.Where(x => x.Purchase_No == InvoiceNo).SingleOrDefault();
                var Setting = DBPOS.SettingAccounts.Where(x => x.BranchNo == BranchNo).SingleOrDefault();
                // The mapping is looked up by purchase number alone, so at most one mapping per
                // purchase number may exist across branches; a second makes SingleOrDefault throw.
                var OldVoNo = DBPOS.Tbl_PurchaseTrans.Where(x => x.PurchaseNo == InvoiceNo).SingleOrDefault();

                // Old rows are found by the stored number and type, while the new rows take the
                // current Setting.VtP.
                var _ChkRecords = DBAcc.Acc_Tran_days.Where(X => X.Vo_no == OldVoNo.Vo_no.Value && X.VoutcherTypeNo == OldVoNo.VtP.Value).ToList();
                // The deletion is not submitted here; it goes out with the inserts in the one
                // SubmitChanges below. When there is no settings row, it stays queued on DBAcc and
                // is sent by the next submit on this instance.
                DBAcc.Acc_Tran_days.DeleteAllOnSubmit(_ChkRecords);

                if (Setting != null)
                {
                    // Reusing the stored number keeps the Tbl_PurchaseTrans mapping valid, so the
                    // mapping is not rewritten.
                    var _VoucherNo = OldVoNo.Vo_no.Value;

                    Acc_Tran_day Acc0 = new Acc_Tran_day();
                    Acc0.TranNumber = 0;
                    Acc0.AccountDetailNO = Convert.ToString(Setting.PurchaseAccount);
                    Acc0.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc0.Vo_no = _VoucherNo;
                    Acc0.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                    Acc0.Debt = Debit;
                    Acc0.Credit = 0;
                    Acc0.C_Debt = 0;
                    Acc0.C_Credit = 0;
                    Acc0.Subject = " مبيعات رقم " + InvoiceNo.ToString();
                    Acc0.CostCenter = 0;
                    Acc0.TranType = 0;
                    Acc0.SalesMan = 0;
                    Acc0.Fix = 0;
                    Acc0.cname = "";
                    Acc0.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                    Acc0.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                    Acc0.FixMonth = 0;
                    Acc0.CurrancyID = 1;
                    Acc0.CConverter = 0;
                    Acc0.TranStatusID = 1;
                    Acc0.UserTypeID = 1;
                    Acc0.UserName = "POS Trans";
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc0);





                    Acc_Tran_day Acc = new Acc_Tran_day();
                    Acc.TranNumber = 0;
                    Acc.AccountDetailNO = Convert.ToString(Setting.Tax0);
                    Acc.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc.Vo_no = _VoucherNo;
                    Acc.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                    Acc.Debt = Tax;
                    Acc.Credit = 0;
                    Acc.C_Debt = 0;
                    Acc.C_Credit = 0;
                    Acc.Subject = " مبيعات رقم " + InvoiceNo.ToString();
                    Acc.CostCenter = 0;
                    Acc.TranType = 0;
                    Acc.SalesMan = 0;
                    Acc.Fix = 0;
                    Acc.cname = "";
                    Acc.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                    Acc.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                    Acc.FixMonth = 0;
                    Acc.CurrancyID = 1;
                    Acc.CConverter = 0;
                    Acc.TranStatusID = 1;
                    Acc.UserTypeID = 1;
                    Acc.UserName = "POS Trans";
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc);

                    Acc_Tran_day Acc2 = new Acc_Tran_day();
                    Acc2.TranNumber = 0;
                    Acc2.AccountDetailNO = Convert.ToString(Setting.CashAccount);
                    Acc2.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc2.Vo_no = _VoucherNo;
                    Acc2.Vo_date = Convert.ToDateTime(Invoice.Sell_Date);
                    Acc2.Debt = 0;
                    Acc2.Credit = Credit;
                    Acc2.C_Debt = 0;
                    Acc2.C_Credit = 0;
                    Acc2.Subject = " مبيعات رقم " + InvoiceNo.ToString();
                    Acc2.CostCenter = 0;
                    Acc2.TranType = 0;
                    Acc2.SalesMan = 0;
                    Acc2.Fix = 0;
                    Acc2.cname = "";
                    Acc2.Month = Convert.ToDateTime(Invoice.Sell_Date).Month;
                    Acc2.Year = Convert.ToDateTime(Invoice.Sell_Date).Year;
                    Acc2.FixMonth = 0;
                    Acc2.CurrancyID = 1;
                    Acc2.CConverter = 0;
                    Acc2.TranStatusID = 1;
                    Acc2.UserTypeID = 1;
                    Acc2.UserName = "POS Trans";
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc2);

                  
                  
                    // Deletions and the three new rows commit together. DBPOS is not submitted on
                    // this path.
                    DBAcc.SubmitChanges();

                    return true;
                }
                return false;
            }
        }

        /// <summary>
        /// Reposts every purchase of one company and branch whose status is 1 and whose Sell_Date
        /// falls between FromData and ToData, both ends included, then audits each one with
        /// IScurrect. Returns the numbers that failed the audit, each prefixed with two slashes and
        /// a space, such as // 12// 15, or an empty string when all pass. Failures inside
        /// TransactionVoucher are recorded only in ErrorTrans.
        /// </summary>
        public string PurchaseAll(DateTime FromData, DateTime ToData, int CompID, int BranchID)
        {
            string err = "";
            var AllMaster = DBPOS.MasterPurchases.Where(h => h.Sell_Date >= FromData && h.Sell_Date <= ToData && h.Company_No == CompID && h.Branch_No == BranchID).ToList();
            foreach (var it in AllMaster)
            {
                // A null status compares unequal to 1, so purchases without a status are skipped.
                if (it.Purchase_Status_No == 1 && it.Purchase_Status_No != null)
                {
                    // TransactionVoucher submits its own changes before the audit reads the
                    // ledger, so IScurrect sees the rows that were just posted. The audit runs
                    // whether or not the posting succeeded.
                    TransactionVoucher(it.Purchase_No, CompID, BranchID);
                    if (!IScurrect(it.Purchase_No))
                    {
                        err += "// " + it.Purchase_No.ToString();
                    }
                }
            }
            return err;
        }

        /// <summary>
        /// Lists the branch's invoices numbered above the highest posted sale and dated no later
        /// than ToDate, lowest number first so they can be posted in order. An unposted invoice
        /// numbered below the highest posted one is never listed.
        /// </summary>
        public List<MasterInvoice> SalesAll(int BranchNo,DateTime ToDate)
        {
            // When Max yields null, as it does when the branch has no posted sales, 0 is used so
            // every positive invoice number qualifies.
            int? MaxInvNo = DBPOS.Tbl_TransSales.Where(posted => posted.BranchID == BranchNo && posted.IsSale == true).Max(Y => Y.InvNo);
            if (MaxInvNo == null)
            {
                MaxInvNo = 0;
            }

            DateTime ToDate1 = DateTime.Parse(ToDate.ToString("yyyy-MM-dd"));
             // Sell_Date is compared with ToDate including its time of day. A ToDate at midnight
             // therefore leaves out sales made later that same day.
             var _MasterInvoice = DBPOS.MasterInvoices.Where(X => X.Branch_No == BranchNo && X.Invoice_No > MaxInvNo && X.Sell_Date <= ToDate).OrderBy(t=>t.Invoice_No);
            return _MasterInvoice.ToList();
        }
        /// <summary>
        /// Same selection as SalesAll, without the date limit.
        /// </summary>
        public List<MasterInvoice> SalesAllInv(int BranchNo)
        {
            int? MaxInvNo = DBPOS.Tbl_TransSales.Where(posted => posted.BranchID == BranchNo && posted.IsSale == true).Max(Y => Y.InvNo);
            if (MaxInvNo == null)
            {
                MaxInvNo = 0;
            }

            var _MasterInvoice = DBPOS.MasterInvoices.Where(X => X.Branch_No == BranchNo && X.Invoice_No > MaxInvNo).OrderBy(t=>t.Invoice_No);
            
            return _MasterInvoice.ToList();
        }
        /// <summary>
        /// Lists the branch's returns numbered above the highest posted return. No ordering is
        /// applied, so rows come back in whatever order the database returns them.
        /// </summary>
        public List<MasterReturnsProduct> RSalesAll(int BranchNo)
        {
            int? MaxInvNo = DBPOS.Tbl_TransSales.Where(posted => posted.BranchID == BranchNo && posted.IsSale == false).Max(Y => Y.InvNo);
            if (MaxInvNo == null)
            {
                MaxInvNo = 0;
            }

            var _MasterReturnsProduct = DBPOS.MasterReturnsProducts.Where(X => X.Branch_No == BranchNo && X.Master_No > MaxInvNo);
            return _MasterReturnsProduct.ToList();
        }

        /// <summary>
        /// Posts one purchase from its detail lines under voucher type Setting.VtP, numbered with
        /// the purchase number. Existing rows for that number, type, company and branch are queued
        /// for deletion. Then up to three rows are added: a credit to cash or to the supplier's
        /// account, a debit to the Tax0 account when the purchase is taxed, and a debit to the
        /// purchase account. Deletions and inserts commit in one submit at the end. Returns false
        /// when no settings row is found or anything throws.
        /// </summary>
        public bool TransactionVoucher(int Voucher,int CompID,int BranchID)
        {
            try
            {
                // The purchase and its lines are filtered by company and branch. The settings row
                // is chosen with BranchID, the same value written into the ledger rows.
                var Master = DBPOS.MasterPurchases.Where(x => x.Purchase_No == Voucher && x.Company_No == CompID && x.Branch_No == BranchID).SingleOrDefault();
                var Slave = DBPOS.SlavePurchases.Where(x => x.Purchase_No == Voucher && x.CompID == CompID && x.BranchID == BranchID).ToList();
                // FirstOrDefault takes the first of several settings rows for the branch, rather
                // than throwing as SingleOrDefault does in the other methods.
                var Setting = DBPOS.SettingAccounts.Where(X => X.BranchNo == BranchID).FirstOrDefault();

                var _ChkRecords = DBAcc.Acc_Tran_days.Where(x => x.Vo_no == Voucher && x.VoutcherTypeNo == Setting.VtP && x.CompanyID == CompID && x.BranchID == BranchID).ToList();
                DBAcc.Acc_Tran_days.DeleteAllOnSubmit(_ChkRecords);

                if (Setting != null)
                {

                    Acc_Tran_day Acc0 = new Acc_Tran_day();
                    Acc0.TranNumber = 0;
                    // GetValueOrDefault turns a null type into 0, so only type 1 counts as a cash
                    // purchase and a null type takes the supplier path.
                    if (Master.Purchase_type_No.GetValueOrDefault() == 1 && Master.Purchase_type_No != null)
                    {
                        Acc0.AccountDetailNO = Convert.ToString(Setting.CashAccount);
                        Acc0.Subject = " مشتريات نقدية رقم " + Voucher.ToString();
                    }
                    else
                    {
                        // The supplier account number is the Suppliers prefix followed by the
                        // five-digit supplier number, so a prefix of 2101 with supplier 7 gives
                        // 210100007. A null Supplier_No throws here, and the catch turns that into
                        // a false result.
                        Acc0.AccountDetailNO = Convert.ToString(Setting.Suppliers) + Master.Supplier_No.Value.ToString("00000");
                        Acc0.Subject = " مشتريات ذمم رقم " + Voucher.ToString();
                    }

                    Acc0.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    // Using the purchase number as Vo_no is what lets the deletion above find this
                    // voucher when the purchase is posted again.
                    Acc0.Vo_no = Convert.ToInt32(Voucher);
                    Acc0.Vo_date = Convert.ToDateTime(Master.Sell_Date);

                    // Total owed per line: net plus tax on the net. For example, Qty 2 bought at 50,
                    // Discount_Per 10 and Tax_Per 16 gives 100 − 10 + 16 − 1.6 = 104.4.
                    Acc0.Credit = Slave.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price + R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100);
                    Acc0.Debt = 0;
                    Acc0.C_Debt = 0;
                    Acc0.C_Credit = 0;
                    Acc0.CostCenter = 0;
                    Acc0.TranType = 0;
                    Acc0.SalesMan = 0;
                    Acc0.Fix = 0;
                    Acc0.cname = "";
                    Acc0.Month = Convert.ToDateTime(Master.Sell_Date).Month;
                    Acc0.Year = Convert.ToDateTime(Master.Sell_Date).Year;
                    Acc0.FixMonth = 0;
                    Acc0.CurrancyID = 1;
                    Acc0.CConverter = 0;
                    Acc0.TranStatusID = 1;
                    Acc0.UserTypeID = 1;
                    Acc0.UserName = "POS Purchase";
                    Acc0.CompanyID = CompID;
                    Acc0.BranchID = BranchID;

                    // Still only queued; nothing reaches the database before the submit at the
                    // end.
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc0);

                 
                    // A Tax_free_Card_No of "0", or none (as the purchase screen saves it), splits
                    // the tax onto its own debit line, 14.4 in the example. Any other value posts
                    // no tax line, and the purchase account takes the whole 104.4 instead.
                    if ((Master.Tax_free_Card_No ?? "0") == "0")
                    {
                        Acc_Tran_day Acc = new Acc_Tran_day();
                        Acc.TranNumber = 1;
                        Acc.AccountDetailNO = Convert.ToString(Setting.Tax0);
                        Acc.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                        Acc.Vo_no = Convert.ToInt32(Voucher);
                        Acc.Vo_date = Convert.ToDateTime(Master.Sell_Date);
                        // Tax on the discounted line: 2 × 50 × 16 / 100 = 16, less 16 × 10 / 100 =
                        // 1.6, gives 14.4.
                        Acc.Debt = Slave.Sum(R => R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100);
                        Acc.Credit = 0;
                        Acc.C_Debt = 0;
                        Acc.C_Credit = 0;
                        Acc.Subject = "مشتريات رقم " + Voucher.ToString();
                        Acc.CostCenter = 0;
                        Acc.TranType = 0;
                        Acc.SalesMan = 0;
                        Acc.Fix = 0;
                        Acc.cname = "";
                        Acc.Month = Convert.ToDateTime(Master.Sell_Date).Month;
                        Acc.Year = Convert.ToDateTime(Master.Sell_Date).Year;
                        Acc.FixMonth = 0;
                        Acc.CurrancyID = 1;
                        Acc.CConverter = 0;
                        Acc.TranStatusID = 1;
                        Acc.UserTypeID = 1;
                        Acc.UserName = "POS Purchase";
                        Acc.CompanyID = CompID;
                        Acc.BranchID = BranchID;
                        DBAcc.Acc_Tran_days.InsertOnSubmit(Acc);
                    }



                    // Row numbers stay contiguous: 2 after a tax row, 1 when there is none.
                    Acc_Tran_day Acc2 = new Acc_Tran_day();
                  
                    if ((Master.Tax_free_Card_No ?? "0") == "0")
                    {
                        Acc2.TranNumber = 2;
                    }
                    else
                    {
                        Acc2.TranNumber = 1;
                    }
               
                    Acc2.AccountDetailNO = Convert.ToString(Setting.PurchaseAccount);
                    Acc2.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc2.Vo_no = Convert.ToInt32(Voucher);
                    Acc2.Vo_date = Convert.ToDateTime(Master.Sell_Date);
                    if ((Master.Tax_free_Card_No ?? "0") == "0")
                    {
                        // Net price only, 90 in the example. Together with the tax line (90 +
                        // 14.4), this equals the credit of 104.4.
                        Acc2.Debt = Convert.ToDouble(Slave.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price));
                    }
                    else
                    {
                        Acc2.Debt = Convert.ToDouble(Slave.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price + R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100));
                    }

                    Acc2.Credit = 0;
                    Acc2.C_Debt = 0;
                    Acc2.C_Credit = 0;
                    Acc2.Subject = "مشتريات رقم " + Voucher.ToString();
                    Acc2.CostCenter = 0;
                    Acc2.TranType = 0;
                    Acc2.SalesMan = 0;
                    Acc2.Fix = 0;
                    Acc2.cname = "";
                    Acc2.Month = Convert.ToDateTime(Master.Sell_Date).Month;
                    Acc2.Year = Convert.ToDateTime(Master.Sell_Date).Year;
                    Acc2.FixMonth = 0;
                    Acc2.CurrancyID = 1;
                    Acc2.CConverter = 0;
                    Acc2.TranStatusID = 1;
                    Acc2.UserTypeID = 1;
                    Acc2.UserName = "POS Purchase";
                    Acc2.CompanyID = CompID;
                    Acc2.BranchID = BranchID;
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc2);
                    // One submit sends the deletions together with the new rows.
                    DBAcc.SubmitChanges();
                    return true;
                }
                return false;

            }
            catch (Exception ex)
            {
                // Appends, for example, 15 followed by the message. DBAcc is not replaced here, so
                // deletions or rows queued before the exception stay pending and go out with the
                // next SubmitChanges on this instance.
                ErrorTrans += Voucher + "  " + ex.Message + "  ";
                return false;
            }
        }

        /// <summary>
        /// Folds each line's tax into its prices and zeroes its rate, working on a context of its
        /// own; the local DBPOS here is opened and disposed in this method, and the field is
        /// untouched. The lines are deleted and committed, changed in memory, then inserted again
        /// one at a time. For example, Item_Cost 50, Sell_Price 60 and Tax_Per 16 become Item_Cost
        /// 58, Sell_Price 60 + 58 × 16 / 100 = 69.28, and Tax_Per 0. A second run adds nothing,
        /// since the rate is then 0.
        /// </summary>
        void FixPurchaseWithOutTax(int InvoiceNo)
        {
            using (DBPOSDataContext DBPOS = new DBPOSDataContext(_CSPOS))
            {
                // Lines are matched by purchase number alone, across branches.
                var Slavs = DBPOS.SlavePurchases.Where(x => x.Purchase_No == InvoiceNo).ToList();

                DBPOS.SlavePurchases.DeleteAllOnSubmit(Slavs);
                // The delete is committed before any change is made, and each reinsert commits on
                // its own. A failure partway therefore leaves only the lines inserted so far.
                DBPOS.SubmitChanges();

                Slavs.ForEach(R => {
                    R.Item_Cost = (R.Item_Cost * R.Tax_Per / 100) + R.Item_Cost;
                });
                // Runs after the cost update, so the price uses the raised cost, 58 rather than
                // 50.
                Slavs.ForEach(R => {
                    R.Sell_Price = (R.Item_Cost * R.Tax_Per / 100) + R.Sell_Price;
                });
                // The rate is cleared last because both formulas above still need it.
                Slavs.ForEach(R => R.Tax_Per = 0);

                foreach (var item in Slavs)
                {
                    DBPOS.SlavePurchases.InsertOnSubmit(item);
                    DBPOS.SubmitChanges();

                }

            }
        }

        /// <summary>
        /// Audits the ledger rows of one purchase against amounts recomputed from its lines with
        /// the same formulas TransactionVoucher uses, and returns false at the first mismatch. Rows
        /// are read by purchase number and by the VtP of the first settings row in the table, with
        /// no company or branch filter. Values are compared with exact double equality, which
        /// relies on both sides coming from the same formula over unchanged lines.
        /// </summary>
        bool IScurrect(int InvoiceNo)
        {
            double expectedDebit = 0;
            double expectedCredit = 0;
            double Tax = 0;
            var Invoice = DBPOS.MasterPurchases.Where(x => x.Purchase_No == InvoiceNo).SingleOrDefault();
            var SlaveInvs = DBPOS.SlavePurchases.Where(x => x.Purchase_No == InvoiceNo).ToList();
            var Setting = DBPOS.SettingAccounts.FirstOrDefault();

            // Total owed, 104.4 in the running purchase example; the cash or supplier row must
            // carry it as its credit.
            expectedCredit = SlaveInvs.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price + R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100).Value;

            // Only the exact string "0" selects the taxed layout here; a null card number takes
            // the else branch.
            if (Invoice.Tax_free_Card_No == "0")
            {
                expectedDebit = Convert.ToDouble(SlaveInvs.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price));
                Tax = SlaveInvs.Sum(R => R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100).Value;
            }
            else
            {
                expectedDebit = Convert.ToDouble(SlaveInvs.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price + R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100));
            }



            var voucherRows = DBAcc.Acc_Tran_days.Where(R => R.Vo_no == InvoiceNo && R.VoutcherTypeNo == Setting.VtP).ToList();
            // First check: the purchase account row's debit must equal the net, 90 for a taxed
            // purchase, or the full total otherwise.
            if (voucherRows.Where(R => R.AccountDetailNO == Setting.PurchaseAccount.ToString()).FirstOrDefault().Debt != expectedDebit)
                return false;
            // Second check: the first row on neither the tax account nor the purchase account,
            // which is the cash or supplier row, must credit the full total.
            if (voucherRows.Where(R => R.AccountDetailNO != Setting.Tax0.ToString() && R.AccountDetailNO != Setting.PurchaseAccount.ToString()).FirstOrDefault().Credit != expectedCredit)
                return false;
            else
            {
                if (Invoice.Tax_free_Card_No == "0")
                {
                    // Third check, for taxed purchases only: the tax row's debit must equal the
                    // recomputed tax, 14.4 in the example.
                    if (voucherRows.Where(R => R.AccountDetailNO == Setting.Tax0.ToString()).FirstOrDefault().Debt != Tax)
                        return false;
                    else
                        return true;
                }
                else
                {
                    return true;

                }
            }
        }

        /// <summary>
        /// Applies FixPurchaseWithOutTax to each purchase whose Tax_free_Card_No is "1" and whose
        /// Sell_Date lies between dt1 and dt2, both ends included. Ledger rows are not touched.
        /// Posting again through TransactionVoucher is what recomputes them from the changed lines.
        /// </summary>
        public void FixPurchaseWithOutTaxbetween2date(DateTime dt1, DateTime dt2)
        {
            var Masters = DBPOS.MasterPurchases.Where(x => x.Tax_free_Card_No == "1" && x.Sell_Date >= dt1 && x.Sell_Date <= dt2).ToList();
            foreach (var item in Masters)
            {
                FixPurchaseWithOutTax(item.Purchase_No);
            }
        }

        /// <summary>
        /// Posts a payment voucher numbered Receipt_Voucher_ID. Type 1 uses ledger voucher type 3
        /// and credits the settings cash account; any other type uses voucher type 4 and credits
        /// BankAcc. AccSupplier is then debited with the same amount, so the voucher balances once
        /// both rows are in. Old rows for the number, type, company and branch are removed first,
        /// and each step submits on its own. Exceptions inside the try are swallowed and nothing is
        /// returned, so the caller cannot tell whether posting happened.
        /// </summary>
        public void TransVoucher(int Receipt_Voucher_ID, DateTime Receipt_Voucher_Date, double ReceiptVoucherVal, int Receipt_Voucher_Type, int TxtBranchNo, string AccSupplier, string BankAcc, string Statment, string ChequeInfo, int CompID, int BranchID)
        {
            // Fetched outside the try, so a second settings row for the branch throws to the
            // caller instead of being swallowed.
            var Setting = DBPOS.SettingAccounts.Where(x => x.BranchNo == TxtBranchNo).SingleOrDefault();
            try
            {

                if (Setting != null)
                {
                    // The deletion is committed before the new rows are built, so a failure
                    // afterwards leaves the voucher with no rows.
                    if (Receipt_Voucher_Type == 1)
                    {
                        var _ChkRecords = DBAcc.Acc_Tran_days.Where(x => x.Vo_no == Receipt_Voucher_ID && x.VoutcherTypeNo == 3 && x.CompanyID == CompID && x.BranchID == BranchID).ToList();
                        DBAcc.Acc_Tran_days.DeleteAllOnSubmit(_ChkRecords);
                        DBAcc.SubmitChanges();
                    }
                    else
                    {
                        var _ChkRecords = DBAcc.Acc_Tran_days.Where(x => x.Vo_no == Receipt_Voucher_ID && x.VoutcherTypeNo == 4 && x.CompanyID == CompID && x.BranchID == BranchID).ToList();
                        DBAcc.Acc_Tran_days.DeleteAllOnSubmit(_ChkRecords);
                        DBAcc.SubmitChanges();
                    }


                    Acc_Tran_day Acc0 = new Acc_Tran_day();
                    Acc0.TranNumber = 0;
                    if (Receipt_Voucher_Type == 1)
                    {
                        Acc0.VoutcherTypeNo = 3;
                        Acc0.AccountDetailNO = Convert.ToString(Setting.CashAccount);
                    }
                    else
                    {
                        Acc0.VoutcherTypeNo = 4;
                        Acc0.AccountDetailNO = BankAcc;
                    }

                    Acc0.Vo_no = Receipt_Voucher_ID;
                    Acc0.Vo_date = Convert.ToDateTime(Receipt_Voucher_Date);
                    Acc0.Credit = ReceiptVoucherVal;
                    Acc0.Debt = 0;
                    Acc0.C_Debt = 0;
                    Acc0.C_Credit = 0;
                    // Subject for cash: a fixed text, then Statment, then the voucher number with
                    // no separator, so Statment rent with number 15 ends in rent15. The cheque
                    // form adds two spaces and ChequeInfo.
                    if (Receipt_Voucher_Type == 1)
                    {
                        Acc0.VoutcherTypeNo = 3;
                        Acc0.Subject = "نقدي صرف  - " + Statment + Receipt_Voucher_ID.ToString();
                    }
                    else
                    {
                        Acc0.VoutcherTypeNo = 4;
                        Acc0.Subject = "  صرف شيك - " + Statment + Receipt_Voucher_ID.ToString() + "  " + ChequeInfo;
                    }

                    Acc0.CostCenter = 0;
                    Acc0.TranType = 0;
                    Acc0.SalesMan = 0;
                    Acc0.Fix = 0;
                    Acc0.cname = "";
                    Acc0.Month = Convert.ToDateTime(Receipt_Voucher_Date).Month;
                    Acc0.Year = Convert.ToDateTime(Receipt_Voucher_Date).Year;
                    Acc0.FixMonth = 0;
                    Acc0.CurrancyID = 1;
                    Acc0.CConverter = 0;
                    Acc0.TranStatusID = 1;
                    Acc0.UserTypeID = 1;
                    Acc0.UserName = "POS Trans";
                    Acc0.CompanyID = CompID;
                    Acc0.BranchID = BranchID;
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc0);
                    // Committed before the debit row is built. If the second insert fails, this
                    // credit stays without its matching debit.
                    DBAcc.SubmitChanges();





                    Acc_Tran_day Acc = new Acc_Tran_day();
                    Acc.TranNumber = 1;
                    // AccSupplier is used exactly as passed.
                    Acc.AccountDetailNO = AccSupplier;
                    {
                        if (Receipt_Voucher_Type == 1)
                        {
                            Acc.VoutcherTypeNo = 3;
                            Acc.Subject = " صرف نقدي - " + Statment + Receipt_Voucher_ID.ToString();
                        }
                        else
                        {
                            Acc.VoutcherTypeNo = 4;
                            Acc.Subject = "  صرف شيك - " + Statment + Receipt_Voucher_ID.ToString() + "  " + ChequeInfo;
                        }
                    }

                    Acc.Vo_no = Receipt_Voucher_ID;
                    Acc.Vo_date = Convert.ToDateTime(Receipt_Voucher_Date);
                    // Same amount as the credit above; for example, 250 credited to cash and 250
                    // debited to the supplier.
                    Acc.Debt = ReceiptVoucherVal;
                    Acc.Credit = 0;
                    Acc.C_Debt = 0;
                    Acc.C_Credit = 0;
                    Acc.CostCenter = 0;
                    Acc.TranType = 0;
                    Acc.SalesMan = 0;
                    Acc.Fix = 0;
                    Acc.cname = "";
                    Acc.Month = Convert.ToDateTime(Receipt_Voucher_Date).Month;
                    Acc.Year = Convert.ToDateTime(Receipt_Voucher_Date).Year;
                    Acc.FixMonth = 0;
                    Acc.CurrancyID = 1;
                    Acc.CConverter = 0;
                    Acc.TranStatusID = 1;
                    Acc.UserTypeID = 1;
                    Acc.UserName = "POS Trans";
                    Acc.CompanyID = CompID;
                    Acc.BranchID = BranchID;
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc);
                    DBAcc.SubmitChanges();

                }
            }
            catch (Exception) { }

        
        }

        /// <summary>
        /// Same posting as TransactionVoucher, with wider lookups: the purchase is found by number
        /// alone, the settings row is the first in the table, and old rows are matched by number
        /// and type only. The deletion is committed before the new rows are built. If a later step
        /// throws, the purchase is left without ledger rows until it is posted again.
        /// </summary>
        public bool TransactionVoucherBtweenDate(int Voucher, int CompID, int BranchID)
        {
            try
            {
                var Master = DBPOS.MasterPurchases.Where(x => x.Purchase_No == Voucher).SingleOrDefault();
                var Slave = DBPOS.SlavePurchases.Where(x => x.Purchase_No == Voucher).ToList();
                var Setting = DBPOS.SettingAccounts.FirstOrDefault();

                var _ChkRecords = DBAcc.Acc_Tran_days.Where(x => x.Vo_no == Voucher && x.VoutcherTypeNo == Setting.VtP).ToList();
                DBAcc.Acc_Tran_days.DeleteAllOnSubmit(_ChkRecords);
                DBAcc.SubmitChanges();

                if (Setting != null)
                {

                    Acc_Tran_day Acc0 = new Acc_Tran_day();
                    Acc0.TranNumber = 0;
                    // A null Purchase_type_No compares unequal to 1 and takes the supplier path.
                    if (Master.Purchase_type_No == 1)
                    {
                        Acc0.AccountDetailNO = Convert.ToString(Setting.CashAccount);
                        Acc0.Subject = " مشتريات نقدية رقم " + Voucher.ToString();
                    }
                    else
                    {
                        // Same account layout as TransactionVoucher: the Suppliers prefix plus the
                        // five-digit supplier number.
                        Acc0.AccountDetailNO = Convert.ToString(Setting.Suppliers) + Master.Supplier_No.Value.ToString("00000");
                        Acc0.Subject = " مشتريات ذمم رقم " + Voucher.ToString();
                    }

                    Acc0.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc0.Vo_no = Convert.ToInt32(Voucher);
                    Acc0.Vo_date = Convert.ToDateTime(Master.Sell_Date);

                    Acc0.Credit = Slave.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price + R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100);
                    Acc0.Debt = 0;
                    Acc0.C_Debt = 0;
                    Acc0.C_Credit = 0;
                    Acc0.CostCenter = 0;
                    Acc0.TranType = 0;
                    Acc0.SalesMan = 0;
                    Acc0.Fix = 0;
                    Acc0.cname = "";
                    Acc0.Month = Convert.ToDateTime(Master.Sell_Date).Month;
                    Acc0.Year = Convert.ToDateTime(Master.Sell_Date).Year;
                    Acc0.FixMonth = 0;
                    Acc0.CurrancyID = 1;
                    Acc0.CConverter = 0;
                    Acc0.TranStatusID = 1;
                    Acc0.UserTypeID = 1;
                    Acc0.UserName = "POS Purchase";
                    Acc0.CompanyID = CompID;
                    Acc0.BranchID = BranchID;

                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc0);




                    if ((Master.Tax_free_Card_No ?? "0") == "0")
                    {
                        Acc_Tran_day Acc = new Acc_Tran_day();
                        Acc.TranNumber = 1;
                        Acc.AccountDetailNO = Convert.ToString(Setting.Tax0);
                        Acc.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                        Acc.Vo_no = Convert.ToInt32(Voucher);
                        Acc.Vo_date = Convert.ToDateTime(Master.Sell_Date);
                        // Same tax formula as TransactionVoucher, 14.4 in the running example.
                        Acc.Debt = Slave.Sum(R => R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100);
                        Acc.Credit = 0;
                        Acc.C_Debt = 0;
                        Acc.C_Credit = 0;
                        Acc.Subject = "مشتريات رقم " + Voucher.ToString();
                        Acc.CostCenter = 0;
                        Acc.TranType = 0;
                        Acc.SalesMan = 0;
                        Acc.Fix = 0;
                        Acc.cname = "";
                        Acc.Month = Convert.ToDateTime(Master.Sell_Date).Month;
                        Acc.Year = Convert.ToDateTime(Master.Sell_Date).Year;
                        Acc.FixMonth = 0;
                        Acc.CurrancyID = 1;
                        Acc.CConverter = 0;
                        Acc.TranStatusID = 1;
                        Acc.UserTypeID = 1;
                        Acc.UserName = "POS Purchase";
                        Acc.CompanyID = CompID;
                        Acc.BranchID = BranchID;
                        DBAcc.Acc_Tran_days.InsertOnSubmit(Acc);
                    }



                    Acc_Tran_day Acc2 = new Acc_Tran_day();

                    // Rows stay numbered 0, 1, 2 when there is a tax row, or 0, 1 without one.
                    if ((Master.Tax_free_Card_No ?? "0") == "0")
                    {
                        Acc2.TranNumber = 2;
                    }
                    else
                    {
                        Acc2.TranNumber = 1;
                    }

                    Acc2.AccountDetailNO = Convert.ToString(Setting.PurchaseAccount);
                    Acc2.VoutcherTypeNo = Convert.ToInt32(Setting.VtP);
                    Acc2.Vo_no = Convert.ToInt32(Voucher);
                    Acc2.Vo_date = Convert.ToDateTime(Master.Sell_Date);
                    if ((Master.Tax_free_Card_No ?? "0") == "0")
                    {
                        Acc2.Debt = Convert.ToDouble(Slave.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price));
                    }
                    else
                    {
                        Acc2.Debt = Convert.ToDouble(Slave.Sum(R => (R.Qty * R.Sell_Price) - (R.Discount_Per / 100) * R.Qty * R.Sell_Price + R.Qty * R.Sell_Price * R.Tax_Per / 100 - R.Qty * R.Sell_Price * R.Tax_Per / 100 * R.Discount_Per / 100));
                    }

                    Acc2.Credit = 0;
                    Acc2.C_Debt = 0;
                    Acc2.C_Credit = 0;
                    Acc2.Subject = "مشتريات رقم " + Voucher.ToString();
                    Acc2.CostCenter = 0;
                    Acc2.TranType = 0;
                    Acc2.SalesMan = 0;
                    Acc2.Fix = 0;
                    Acc2.cname = "";
                    Acc2.Month = Convert.ToDateTime(Master.Sell_Date).Month;
                    Acc2.Year = Convert.ToDateTime(Master.Sell_Date).Year;
                    Acc2.FixMonth = 0;
                    Acc2.CurrancyID = 1;
                    Acc2.CConverter = 0;
                    Acc2.TranStatusID = 1;
                    Acc2.UserTypeID = 1;
                    Acc2.UserName = "POS Purchase";
                    Acc2.CompanyID = CompID;
                    Acc2.BranchID = BranchID;
                    DBAcc.Acc_Tran_days.InsertOnSubmit(Acc2);
                    // Only the inserts are left to send; the deletion went out earlier.
                    DBAcc.SubmitChanges();
                }
                return true;
            }
            catch (Exception ex)
            {

                // Recorded the same way as in TransactionVoucher, but here the earlier deletion
                // has already been committed.
                ErrorTrans += Voucher + "  " + ex.Message + "  ";
                return false;
            }
        }

        /// <summary>
        /// Copies one POS supplier into the ledger's account table under the account number held in
        /// the supplier's Acc field. Existing accounts with that ID are queued for deletion, and a
        /// new account is inserted with the supplier's name in both name fields, its address,
        /// phones, email, fax and notes, plus the company and branch. Every other field is null.
        /// The settings row is only checked for presence. Returns false when the supplier or its
        /// Acc is missing, or when anything throws.
        /// </summary>
        public bool TransferSupplier(int SupplierID, int CompID, int BranchID)
        {
            try
            {
                var Setting = DBPOS.SettingAccounts.FirstOrDefault();
                var Supp = DBPOS.Suppliers.Where(x => x.Sup_ID == SupplierID).FirstOrDefault();
                // A supplier without a ledger account has no account to copy.
                if (Supp == null || string.IsNullOrEmpty(Supp.Acc))
                    return false;
                // All accounts with this ID are removed before the copy is added. The deletion and
                // the insert go out in the single submit below.
                var AccSuppliers = DBAcc.Acc_AccountDetails.Where(x => x.AccountDetailID == Supp.Acc).ToList();
                DBAcc.Acc_AccountDetails.DeleteAllOnSubmit(AccSuppliers);
                // Without a settings row nothing is inserted and the queued deletion is not
                // submitted here; it goes out with the next SubmitChanges on DBAcc.
                if (Setting != null)
                {


                    Acc_AccountDetail Acc = new Acc_AccountDetail();
                    Acc.AccountDetailID = Supp.Acc;
                    Acc.AccountChartID = null;
                    Acc.AccountCust = null;
                    Acc.AccountDetaiAge = null;
                    Acc.AccountDetaiBalance = null;
                    Acc.AccountDetaiBalanceCurrency = null;
                    Acc.AccountDetaiConvertor = null;
                    Acc.AccountDetailBudget = null;
                    Acc.AccountDetailExp = null;
                    // AccountDetailMaxID repeats the account number.
                    Acc.AccountDetailMaxID = Supp.Acc;
                    Acc.AccountDetailNameAr = Supp.Sup_Name;
                    Acc.AccountDetailNameEn = Supp.Sup_Name;
                    Acc.AccountDetaiNotes = Supp.Notes;
                    Acc.AccountDetaiSalesMan = null;
                    Acc.AccountType = null;
                    Acc.AccountTypeCust = null;
                    Acc.AccountTypeID = null;
                    Acc.BudgetIncome = null;
                    Acc.BuildingNationalID = null;
                    Acc.CommBrand = null;
                    Acc.CommBrandDate = null;
                    Acc.CommNameDate = null;
                    Acc.CompanyTaxNumber = null;
                    Acc.CompanyType = null;
                    Acc.CostCenterID = null;
                    Acc.CRno = null;
                    Acc.CurrencyID = null;
                    Acc.Cust_Addres = Supp.Sup_Address;
                    Acc.Cust_Box = null;
                    Acc.Cust_Max = null;
                    Acc.Cust_Max_ok = null;
                    Acc.Cust_PostalCode = null;
                    Acc.Cust_Tel = Supp.Sup_Phone2;
                    Acc.Cust_Website = null;
                    Acc.dateCRno = null;
                    Acc.DeptOrCredit = null;
                    Acc.Email = Supp.Sup_Email;
                    Acc.Fax = Supp.Sup_Fax;
                    Acc.ISCheck = null;
                    Acc.IsReceivable = null;
                    Acc.Phone2 = Supp.Sup_Phone1;
                    Acc.RegionID = null;
                    Acc.RegistrationDate = null;
                    Acc.ResponsiblePerson = null;
                    Acc.TypeAccount = null;
                    Acc.CompanyID = CompID;
                    Acc.BranchID = BranchID;

                    DBAcc.Acc_AccountDetails.InsertOnSubmit(Acc);
                    // Sends the deletion and the insert together.
                    DBAcc.SubmitChanges();


                }

            }
            catch (Exception)
            {
                // The failed insert stays pending in the context and every later submit would
                // send it again, so the next supplier starts on a fresh context.
                DBAcc = new DBAccUpdateDataContext(_CSPOS);
                return false;

            }
            return true;
        }

    }
}
