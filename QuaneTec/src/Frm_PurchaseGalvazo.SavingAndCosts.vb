' Posts purchase invoices and purchase returns to the accounting ledger as multi-line vouchers,
' spreads extra purchase expenses over the invoice lines, and handles supplier search, Enter-key
' navigation and a timer that steps through invoice numbers. Both save functions read one
' configuration row from Account.FillDataAccount(1) and take amounts from lblNet, Lbl_SubTotal2
' and the TaxV column of dtsAllTable.Tables(0). They build a List(Of AccountNew), insert it with
' AccountNew.InsertAccount, and call SavePurchaseTrans only when that insert returns nonzero.
' Expense sharing must run in order: Btn_OutPurchase_Click fills SumTotal and cmdSortedBy from a
' dialog, then btn_ShareExpenses_Click passes them to RecaCost and CalcCost, which rewrite unit
' prices in both the grid and dtsAllTable.
Imports POSBuissnes
Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the ledger lines were inserted and the purchase-to-voucher link
    ''' insert also returned nonzero. Any exception, such as a non-numeric invoice number or a bad
    ''' date, is caught and yields False.
    ''' </summary>
    Private Function SavePurchaseInv() As Boolean
        Dim svPurTrans As Boolean = False, issaved As Boolean = False

        ' Without an account connection string the function exits with its default value of False
        ' and posts nothing.
        If Purchase.ConStrAccount() = "" Then
            Exit Function
        End If

        ' Only the first row is read. It supplies the account numbers (CashAccount, Suppliers,
        ' PurchaseAccount, Tax0) and the voucher type VtP stamped on every line. With no rows,
        ' nothing is posted and False is returned.
        Dim dt As DataTable = Account.FillDataAccount(1)
        Try

            If dt.Rows.Count > 0 Then

                ' Index 0 builds three lines, including a separate tax debit. Any other index
                ' builds two lines with no tax line.
                If cmbInvoiceTax.SelectedIndex = 0 Then
                    ' The invoice number doubles as the voucher number. A non-numeric value throws
                    ' here and ends in the Catch with False.
                    Dim VoucherNo As Integer = CInt(txtTransNo.Text)
                    Dim lstAccountNew As New List(Of POSBuissnes.AccountNew)

                    ' Pay type index 1 credits the cash account. Any other index credits the
                    ' Suppliers account from the configuration row, not the chosen supplier's own
                    ' account, which differs from SaveRPurchaseInv.
                    If cmbPayType.SelectedIndex = 1 Then
                        Dim objCashDebt = New POSBuissnes.AccountNew()
                        objCashDebt.TranNumber = 0
                        objCashDebt.AccountDetailNO = dt.Rows(0)("CashAccount")
                        objCashDebt.Vo_date = mtxtTransDate.Text
                        objCashDebt.Vo_no = VoucherNo
                        objCashDebt.VoutcherTypeNo = dt.Rows(0)("VtP") 'Voucher P  
                        objCashDebt.Debt = 0
                        ' The invoice net is credited to the paying side. For example, net 116
                        ' against debits of 16 tax and 100 subtotal gives equal totals on both
                        ' sides.
                        objCashDebt.Credit = CDbl(lblNet.Text)
                        objCashDebt.CostCenter = 0
                        objCashDebt.CurrancyID = 0
                        objCashDebt.C_Debt = 0
                        objCashDebt.C_Credit = 0
                        objCashDebt.CConverter = 0
                        objCashDebt.cname = ""
                        objCashDebt.Subject = "فاتورة مشتريات نقدية رقم  " & txtTransNo.Text
                        objCashDebt.Fix = 0  'not  esed 
                        objCashDebt.TranStatusID = 1  '1 Oredr , 2 Daily , 3 Monthly  
                        ' The date text is parsed separately for month and year to fill the period
                        ' fields. Text that CDate cannot parse throws and is caught below.
                        objCashDebt.FixMonth = CDate(mtxtTransDate.Text).Month
                        objCashDebt.Year = CDate(mtxtTransDate.Text).Year
                        objCashDebt.SalesMan = 0
                        objCashDebt.TranType = 1
                        objCashDebt.UserName = "POS"
                        lstAccountNew.Add(objCashDebt)

                    Else
                        Dim objCashDebt = New POSBuissnes.AccountNew()
                        objCashDebt.TranNumber = 0
                        objCashDebt.AccountDetailNO = dt.Rows(0)("Suppliers")
                        objCashDebt.Vo_date = mtxtTransDate.Text
                        objCashDebt.Vo_no = VoucherNo
                        objCashDebt.VoutcherTypeNo = dt.Rows(0)("VtP") 'Voucher P  
                        objCashDebt.Debt = 0
                        objCashDebt.Credit = CDbl(lblNet.Text)
                        objCashDebt.CostCenter = 0
                        objCashDebt.CurrancyID = 0
                        objCashDebt.C_Debt = 0
                        objCashDebt.C_Credit = 0
                        objCashDebt.CConverter = 0
                        objCashDebt.cname = ""
                        objCashDebt.Subject = "فاتورة مشتريات ذمم رقم  " & txtTransNo.Text
                        objCashDebt.Fix = 0  'not  esed 
                        objCashDebt.TranStatusID = 1  '1 Oredr , 2 Daily , 3 Monthly  
                        objCashDebt.FixMonth = CDate(mtxtTransDate.Text).Month
                        objCashDebt.Year = CDate(mtxtTransDate.Text).Year
                        objCashDebt.SalesMan = 0
                        objCashDebt.TranType = 1
                        objCashDebt.UserName = "POS"
                        lstAccountNew.Add(objCashDebt)
                    End If


                    ' The tax debit is sequence 2, between the payment line (0) and the purchase
                    ' line (5).
                    Dim objTaxDebt = New POSBuissnes.AccountNew()
                    objTaxDebt.TranNumber = 2
                    ' The tax account number is assigned only when VtP equals 7. For any other
                    ' voucher type this line goes out without an AccountDetailNO set here.
                    Select Case dt.Rows(0)("VtP")
                        Case 7
                            'حساب ضريبة المشتريات تجارية
                            objTaxDebt.AccountDetailNO = dt.Rows(0)("Tax0")
                    End Select
                    objTaxDebt.Vo_date = mtxtTransDate.Text
                    objTaxDebt.Vo_no = VoucherNo
                    objTaxDebt.VoutcherTypeNo = dt.Rows(0)("VtP")
                    ' Compute returns DBNull when the table has no rows or TaxV is all null, so 0
                    ' is used then. With rows taxed 10 and 6, the debit is 16.
                    objTaxDebt.Debt = IIf(IsDBNull(dtsAllTable.Tables(0).Compute("SUM(TaxV)", "")), 0, dtsAllTable.Tables(0).Compute("SUM(TaxV)", ""))
                    objTaxDebt.Credit = 0.0R
                    objTaxDebt.CostCenter = 0
                    objTaxDebt.CurrancyID = 0
                    objTaxDebt.C_Debt = 0.0R
                    objTaxDebt.C_Credit = 0.0R
                    objTaxDebt.CConverter = 0
                    objTaxDebt.cname = "" 'did not Esed
                    objTaxDebt.Subject = "ضريبة مشتريات  " & txtTransNo.Text
                    objTaxDebt.Fix = 0 ' first Trans 1 , 0 not 1
                    objTaxDebt.TranStatusID = 1 '1 Oredr , 2 Daily , 3 Monthly
                    objTaxDebt.FixMonth = CDate(mtxtTransDate.Text).Month
                    objTaxDebt.Year = CDate(mtxtTransDate.Text).Year
                    objTaxDebt.SalesMan = 0
                    objTaxDebt.TranType = 1
                    objTaxDebt.UserName = "POS"
                    lstAccountNew.Add(objTaxDebt)

                    Dim objPurchasingSalesDebt = New POSBuissnes.AccountNew()
                    objPurchasingSalesDebt.TranNumber = 5
                    'حساب المشتريات 
                    objPurchasingSalesDebt.AccountDetailNO = dt.Rows(0)("PurchaseAccount")

                    objPurchasingSalesDebt.Vo_date = mtxtTransDate.Text
                    objPurchasingSalesDebt.Vo_no = VoucherNo
                    objPurchasingSalesDebt.VoutcherTypeNo = dt.Rows(0)("VtP")

                    ' The label text is converted implicitly to the numeric Debt, so a non-numeric
                    ' subtotal throws and is caught.
                    objPurchasingSalesDebt.Debt = Lbl_SubTotal2.Text
                    objPurchasingSalesDebt.Credit = 0
                    objPurchasingSalesDebt.CostCenter = 0
                    objPurchasingSalesDebt.CurrancyID = 0
                    objPurchasingSalesDebt.C_Debt = 0
                    objPurchasingSalesDebt.C_Credit = 0
                    objPurchasingSalesDebt.CConverter = 0
                    objPurchasingSalesDebt.cname = ""
                    objPurchasingSalesDebt.Subject = "فاتورة مشتريات رقم  " & txtTransNo.Text
                    objPurchasingSalesDebt.Fix = 0 ' first Trans 1 , 0 not 1
                    objPurchasingSalesDebt.TranStatusID = 1 '1 Oredr , 2 Daily , 3 Monthly
                    objPurchasingSalesDebt.FixMonth = CDate(mtxtTransDate.Text).Month
                    objPurchasingSalesDebt.Year = CDate(mtxtTransDate.Text).Year
                    objPurchasingSalesDebt.SalesMan = 0
                    objPurchasingSalesDebt.TranType = 1
                    objPurchasingSalesDebt.UserName = "POS"
                    lstAccountNew.Add(objPurchasingSalesDebt)


                    ' The ledger lines are written before the link row. If the link insert returns
                    ' 0, the function returns False, but the inserted ledger lines are not removed
                    ' here.
                    If AccountNew.InsertAccount(lstAccountNew) <> 0 Then
                        svPurTrans = SavePurchaseTrans(txtTransNo.Text, VoucherNo, dt.Rows(0)("VtP")) <> 0
                    End If
                Else
                    'حالة السداد كاش او ذمم و في حالة الضريبة غير مشمولة في السعر 
                    Dim VoucherNo As Integer = CInt(txtTransNo.Text)
                    Dim lstAccountNew As New List(Of POSBuissnes.AccountNew)

                    ' Same paying-side credit as the taxed branch. Only the tax line is left out
                    ' afterwards.
                    If cmbPayType.SelectedIndex = 1 Then
                        Dim objCashDebt = New POSBuissnes.AccountNew()
                        objCashDebt.TranNumber = 0
                        objCashDebt.AccountDetailNO = dt.Rows(0)("CashAccount")
                        objCashDebt.Vo_date = mtxtTransDate.Text
                        objCashDebt.Vo_no = VoucherNo
                        objCashDebt.VoutcherTypeNo = dt.Rows(0)("VtP") 'Voucher P  
                        objCashDebt.Debt = 0
                        objCashDebt.Credit = CDbl(lblNet.Text)
                        objCashDebt.CostCenter = 0
                        objCashDebt.CurrancyID = 0
                        objCashDebt.C_Debt = 0
                        objCashDebt.C_Credit = 0
                        objCashDebt.CConverter = 0
                        objCashDebt.cname = ""
                        objCashDebt.Subject = "فاتورة مشتريات نقدية رقم  " & txtTransNo.Text
                        objCashDebt.Fix = 0  'not  esed 
                        objCashDebt.TranStatusID = 1  '1 Oredr , 2 Daily , 3 Monthly  
                        objCashDebt.FixMonth = CDate(mtxtTransDate.Text).Month
                        objCashDebt.Year = CDate(mtxtTransDate.Text).Year
                        objCashDebt.SalesMan = 0
                        objCashDebt.TranType = 1
                        objCashDebt.UserName = "POS"
                        lstAccountNew.Add(objCashDebt)

                    Else
                        Dim objCashDebt = New POSBuissnes.AccountNew()
                        objCashDebt.TranNumber = 0
                        objCashDebt.AccountDetailNO = dt.Rows(0)("Suppliers")
                        objCashDebt.Vo_date = mtxtTransDate.Text
                        objCashDebt.Vo_no = VoucherNo
                        objCashDebt.VoutcherTypeNo = dt.Rows(0)("VtP") 'Voucher P  
                        objCashDebt.Debt = 0
                        objCashDebt.Credit = CDbl(lblNet.Text)
                        objCashDebt.CostCenter = 0
                        objCashDebt.CurrancyID = 0
                        objCashDebt.C_Debt = 0
                        objCashDebt.C_Credit = 0
                        objCashDebt.CConverter = 0
                        objCashDebt.cname = ""
                        objCashDebt.Subject = "فاتورة مشتريات ذمم رقم  " & txtTransNo.Text
                        objCashDebt.Fix = 0  'not  esed 
                        objCashDebt.TranStatusID = 1  '1 Oredr , 2 Daily , 3 Monthly  
                        objCashDebt.FixMonth = CDate(mtxtTransDate.Text).Month
                        objCashDebt.Year = CDate(mtxtTransDate.Text).Year
                        objCashDebt.SalesMan = 0
                        objCashDebt.TranType = 1
                        objCashDebt.UserName = "POS"
                        lstAccountNew.Add(objCashDebt)
                    End If
                    Dim objPurchasingSalesDebt = New POSBuissnes.AccountNew()

                    ' With no tax line here, the purchase debit takes sequence 1, so the voucher
                    ' runs 0, 1 instead of 0, 2, 5.
                    objPurchasingSalesDebt.TranNumber = 1
                    'حساب المشتريات 
                    objPurchasingSalesDebt.AccountDetailNO = dt.Rows(0)("PurchaseAccount")

                    objPurchasingSalesDebt.Vo_date = mtxtTransDate.Text
                    objPurchasingSalesDebt.Vo_no = VoucherNo
                    objPurchasingSalesDebt.VoutcherTypeNo = dt.Rows(0)("VtP")

                    objPurchasingSalesDebt.Debt = Lbl_SubTotal2.Text
                    objPurchasingSalesDebt.Credit = 0
                    objPurchasingSalesDebt.CostCenter = 0
                    objPurchasingSalesDebt.CurrancyID = 0
                    objPurchasingSalesDebt.C_Debt = 0
                    objPurchasingSalesDebt.C_Credit = 0
                    objPurchasingSalesDebt.CConverter = 0
                    objPurchasingSalesDebt.cname = ""
                    objPurchasingSalesDebt.Subject = "فاتورة مشتريات رقم  " & txtTransNo.Text
                    objPurchasingSalesDebt.Fix = 0 ' first Trans 1 , 0 not 1
                    objPurchasingSalesDebt.TranStatusID = 1 '1 Oredr , 2 Daily , 3 Monthly
                    objPurchasingSalesDebt.FixMonth = CDate(mtxtTransDate.Text).Month
                    objPurchasingSalesDebt.Year = CDate(mtxtTransDate.Text).Year
                    objPurchasingSalesDebt.SalesMan = 0
                    objPurchasingSalesDebt.TranType = 1
                    objPurchasingSalesDebt.UserName = "POS"
                    lstAccountNew.Add(objPurchasingSalesDebt)


                    ' Same two-step save as the taxed branch: the link row is written only after a
                    ' nonzero ledger insert.
                    If AccountNew.InsertAccount(lstAccountNew) <> 0 Then
                        svPurTrans = SavePurchaseTrans(txtTransNo.Text, VoucherNo, dt.Rows(0)("VtP")) <> 0
                    End If

                End If


            End If
        Catch ex As Exception
            ' Returns the flag as it stood when the failure happened. That is False unless
            ' SavePurchaseTrans had already succeeded.
            Return svPurTrans
        End Try
        Return svPurTrans
    End Function

    ''' <summary>
    ''' Callers pass txtTransNo.Text, which is converted implicitly to the Integer PurchaseNo. The
    ''' nonzero or zero result of Account.InsertPurchaseTrans is what the callers test.
    ''' </summary>
    Private Function SavePurchaseTrans(PurchaseNo As Integer, Vono As Integer, VtP As Integer) As Integer
        Return Account.InsertPurchaseTrans(PurchaseNo, Vono, VtP)
    End Function

    ''' <summary>
    ''' Mirrors SavePurchaseInv with every side reversed, using voucher type VtRP. It has no Try, so
    ''' parse and database errors reach the caller. The result reflects only the ledger insert.
    ''' </summary>
    Private Function SaveRPurchaseInv() As Boolean
        Dim SvPurTrans As Boolean = False, Issaved As Boolean = False

        If Purchase.ConStrAccount() = "" Then
            ' A missing account connection string returns False before any lookup.
            Return SvPurTrans
        End If

        Dim dt As DataTable = Account.FillDataAccount(1)

        If dt.Rows.Count > 0 Then
            Dim VoucherNo As Integer = CInt(txtTransNo.Text)
            Dim lstAccountNew As New List(Of POSBuissnes.AccountNew)

            ' A cash return debits the cash account. Otherwise the selected supplier's own
            ' account, looked up from cmbSuppliersNames, is debited.
            If cmbPayType.SelectedIndex = 1 Then
                Dim objCashCredit = New POSBuissnes.AccountNew()
                objCashCredit.TranNumber = 0
                objCashCredit.AccountDetailNO = dt.Rows(0)("CashAccount")
                objCashCredit.Vo_date = mtxtTransDate.Text
                objCashCredit.Vo_no = VoucherNo
                objCashCredit.VoutcherTypeNo = dt.Rows(0)("VtRP") 'Voucher  
                ' The net is debited here because a return reverses the purchase, where it was
                ' credited.
                objCashCredit.Debt = CDbl(lblNet.Text)
                objCashCredit.Credit = 0.0R
                objCashCredit.CostCenter = 0
                objCashCredit.CurrancyID = 0
                objCashCredit.C_Debt = 0
                objCashCredit.C_Credit = 0
                objCashCredit.CConverter = 0
                objCashCredit.cname = ""
                objCashCredit.Subject = "فاتورة مرتجع مشتريات نقدية رقم  " & txtTransNo.Text
                objCashCredit.Fix = 0  'not  esed 
                objCashCredit.TranStatusID = 1  '1 Oredr , 2 Daily , 3 Monthly  
                objCashCredit.FixMonth = CDate(mtxtTransDate.Text).Month
                objCashCredit.Year = CDate(mtxtTransDate.Text).Year
                objCashCredit.SalesMan = 0
                objCashCredit.TranType = 1
                objCashCredit.UserName = "POS"
                lstAccountNew.Add(objCashCredit)
            Else
                Dim objCashCredit = New POSBuissnes.AccountNew()

                objCashCredit.TranNumber = 0
                objCashCredit.AccountDetailNO = SupplierNew.GetSupplerAcc(cmbSuppliersNames.SelectedValue)
                objCashCredit.Vo_date = mtxtTransDate.Text
                objCashCredit.Vo_no = VoucherNo
                objCashCredit.VoutcherTypeNo = dt.Rows(0)("VtRP") 'Voucher  
                objCashCredit.Debt = CDbl(lblNet.Text)
                objCashCredit.Credit = 0.0R
                objCashCredit.CostCenter = 0
                objCashCredit.CurrancyID = 0
                objCashCredit.C_Debt = 0
                objCashCredit.C_Credit = 0
                objCashCredit.CConverter = 0
                objCashCredit.cname = ""
                objCashCredit.Subject = "فاتورة مرتجع مشتريات ذمم رقم  " & txtTransNo.Text
                objCashCredit.Fix = 0  'not  esed 
                objCashCredit.TranStatusID = 1  '1 Oredr , 2 Daily , 3 Monthly  
                objCashCredit.FixMonth = CDate(mtxtTransDate.Text).Month
                objCashCredit.Year = CDate(mtxtTransDate.Text).Year
                objCashCredit.SalesMan = 0
                objCashCredit.TranType = 1
                objCashCredit.UserName = "POS"
                lstAccountNew.Add(objCashCredit)
            End If

            ' The tax credit is always added, whatever cmbInvoiceTax shows, so a return always
            ' posts three lines in sequence 0, 1, 2.
            Dim objTaxCredit = New POSBuissnes.AccountNew()
            objTaxCredit.TranNumber = 1
            objTaxCredit.AccountDetailNO = dt.Rows(0)("Tax0") 'هاي ضريبة المشتريات
            objTaxCredit.Vo_date = mtxtTransDate.Text
            objTaxCredit.Vo_no = VoucherNo
            objTaxCredit.VoutcherTypeNo = dt.Rows(0)("VtRP") ' Voucher
            objTaxCredit.Debt = 0.0R
            objTaxCredit.Credit = System.Convert.ToDouble(IIf(IsDBNull(dtsAllTable.Tables(0).Compute("SUM(TaxV)", "")), "0", dtsAllTable.Tables(0).Compute("SUM(TaxV)", "")))
            objTaxCredit.CostCenter = 0
            objTaxCredit.CurrancyID = 0
            objTaxCredit.C_Debt = 0.0R
            objTaxCredit.C_Credit = 0.0R
            objTaxCredit.CConverter = 0
            objTaxCredit.cname = "" 'did not Esed
            objTaxCredit.Subject = "ضريبة م مشتريات  " & txtTransNo.Text
            objTaxCredit.Fix = 0 ' first Trans 1 , 0 not 1
            objTaxCredit.TranStatusID = 1 '1 Oredr , 2 Daily , 3 Monthly
            objTaxCredit.FixMonth = CDate(mtxtTransDate.Text).Month
            objTaxCredit.Year = CDate(mtxtTransDate.Text).Year
            objTaxCredit.SalesMan = 0
            objTaxCredit.TranType = 1
            objTaxCredit.UserName = "POS"
            lstAccountNew.Add(objTaxCredit)


            Dim objPurchasingAccCredit = New POSBuissnes.AccountNew()
            objPurchasingAccCredit.TranNumber = 2
            ' The subtotal is credited to the separate RPurchaseAccount rather than to
            ' PurchaseAccount.
            objPurchasingAccCredit.AccountDetailNO = dt.Rows(0)("RPurchaseAccount") 'حساب المشتريات     
            objPurchasingAccCredit.Vo_date = mtxtTransDate.Text
            objPurchasingAccCredit.Vo_no = VoucherNo
            objPurchasingAccCredit.VoutcherTypeNo = dt.Rows(0)("VtRP") 'Voucher  
            objPurchasingAccCredit.Debt = 0.0R
            objPurchasingAccCredit.Credit = CDbl(Lbl_SubTotal2.Text)
            objPurchasingAccCredit.CostCenter = 0
            objPurchasingAccCredit.CurrancyID = 0
            objPurchasingAccCredit.C_Debt = 0
            objPurchasingAccCredit.C_Credit = 0
            objPurchasingAccCredit.CConverter = 0
            objPurchasingAccCredit.cname = ""
            objPurchasingAccCredit.Subject = "فاتورة مرتجع مشتريات رقم  " & txtTransNo.Text
            objPurchasingAccCredit.Fix = 0 ' first Trans 1 , 0 not 1
            objPurchasingAccCredit.TranStatusID = 1 '1 Oredr , 2 Daily , 3 Monthly
            objPurchasingAccCredit.FixMonth = CDate(mtxtTransDate.Text).Month
            objPurchasingAccCredit.Year = CDate(mtxtTransDate.Text).Year
            objPurchasingAccCredit.SalesMan = 0
            objPurchasingAccCredit.TranType = 1
            objPurchasingAccCredit.UserName = "POS"
            lstAccountNew.Add(objPurchasingAccCredit)

            ' The link row is attempted only after a nonzero ledger insert. Its result is kept in
            ' a local variable and does not affect the returned value.
            Issaved = AccountNew.InsertAccount(lstAccountNew) <> 0
            If Issaved = True Then
                Dim sales = 0
                sales = SavePurchaseTrans(txtTransNo.Text, VoucherNo, dt.Rows(0)("VtRP"))
            End If
        End If

        Return Issaved

    End Function
    ''' <summary>
    ''' Enter moves focus from the transaction type to the branch combo, and the next handler
    ''' continues the chain to the notes box.
    ''' </summary>
    Private Sub cmbTransType_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTransType.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbBranches.Focus()
        End If
    End Sub

    Private Sub cmbBranches_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbBranches.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNots.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Re-enables expense sharing for each new dialog result and clears SumTotal first. A cancelled
    ''' dialog therefore leaves nothing to distribute, while cmdSortedBy keeps its earlier value.
    ''' </summary>
    Private Sub Btn_OutPurchase_Click(sender As Object, e As EventArgs) Handles Btn_OutPurchase.Click
        btn_ShareExpenses.Enabled = True
        SumTotal = 0
        Dim F As New Frm_OutPurchase
        ' Val returns 0 for text that does not start with a number, so the dialog can open with
        ' purchase number 0 instead of throwing.
        F.PurchaseNo = Val(txtTransNo.Text)
        F.ShowDialog()
        If F.DialogResult = Windows.Forms.DialogResult.OK Then
            dtOutPurchase = F.DtOutPurchase
            cmdSortedBy = F.SortedBy
            SumTotal = F.SumTotal
        End If
    End Sub

    ''' <summary>
    ''' The button disables itself after one run. CalcCost adds the expense into the stored unit
    ''' prices, so a second run without reopening the dialog would add the same expense again.
    ''' </summary>
    Private Sub btn_ShareExpenses_Click(sender As System.Object, e As System.EventArgs) Handles btn_ShareExpenses.Click
        RecaCost(SumTotal, cmdSortedBy)
        btn_ShareExpenses.Enabled = False
    End Sub

    ''' <summary>
    ''' Totals are summed once before the loop, so the prices rewritten by earlier rows do not
    ''' change the share given to later rows. TypeSort 1 shares by line value, 2 by quantity, and 3
    ''' (the default) splits equally.
    ''' </summary>
    Private Sub RecaCost(ByVal Total As Double, Optional ByVal TypeSort As Integer = 3)

        ' Line value is unit price times quantity. For example, rows 10 by 5 and 30 by 5 give
        ' TotalPrice 200.
        Dim TotalPrice As Double = GV_InformationOFOrders.Rows.Cast(Of DataGridViewRow).Sum(Function(t) Convert.ToDouble(t.Cells("Col_UnitPriceWithTDS").Value) * Convert.ToDouble(t.Cells("Col_Qty").Value))
        Dim TotalQty As Double = GV_InformationOFOrders.Rows.Cast(Of DataGridViewRow).Sum(Function(t) Convert.ToDouble(t.Cells("Col_Qty").Value))
        For r As Integer = 0 To GV_InformationOFOrders.Rows.Count - 1
            If TypeSort = 2 Then
                CalcCost(TypeSort, Total, r, TotalQty)
            ElseIf TypeSort = 1 Then
                ' For value-based sharing, the line-value total is passed in the parameter named
                ' TotalQTy, which CalcCost then uses as its divisor.
                CalcCost(TypeSort, Total, r, TotalPrice)
            Else
                CalcCost(TypeSort, Total, r, 0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds this row's share of the expense to its unit price in both the grid and
    ''' dtsAllTable.Tables(0), matched by row index, so the grid rows and table rows must stay in
    ''' the same order.
    ''' </summary>
    Private Sub CalcCost(ByVal TypeSort As Integer, ByVal TotalAdditionalCost As Double, ByVal RowIndex As Integer, ByVal TotalQTy As Double)
        Dim CostOutPurchase As Double = 0
        ' An equal split gives every row the same amount: 60 over 3 rows is 20 per row. Any
        ' TypeSort other than 1, 2 or 3 adds 0, but the price is still rewritten.
        If TypeSort = 3 Then
            CostOutPurchase = Double.Parse(TotalAdditionalCost) / GV_InformationOFOrders.Rows.Count
        ElseIf TypeSort = 2 Then
            ' A quantity share with total 60, total quantity 30 and row quantity 10 gives 60 / 30
            ' * 10 = 20.
            CostOutPurchase = Double.Parse(TotalAdditionalCost) / (TotalQTy) * Double.Parse(GV_InformationOFOrders.Rows(RowIndex).Cells("Col_Qty").Value)
        ElseIf TypeSort = 1 Then
            ' A value share with total 60, line-value total 200 and this row at 10 by 5 gives 60 /
            ' 200 * 10 * 5 = 15.
            CostOutPurchase = Double.Parse(TotalAdditionalCost) / (TotalQTy) * Double.Parse(GV_InformationOFOrders.Rows(RowIndex).Cells("Col_Qty").Value) * Double.Parse(GV_InformationOFOrders.Rows(RowIndex).Cells("Col_UnitPriceWithTDS").Value)
        End If

        ' The expense is spread over the row's units. Quantity 10 at price 5 with share 15 gives
        ' (50 + 15) / 10 = 6.5. A zero quantity divides by zero in Double and yields NaN or
        ' Infinity rather than an exception.
        Dim NewCost As Double = ((Double.Parse(GV_InformationOFOrders.Rows(RowIndex).Cells("Col_Qty").Value * GV_InformationOFOrders.Rows(RowIndex).Cells("Col_UnitPriceWithTDS").Value)) + CostOutPurchase) / Double.Parse(GV_InformationOFOrders.Rows(RowIndex).Cells("Col_Qty").Value)
        GV_InformationOFOrders.Rows(RowIndex).Cells("Col_UnitPriceWithTDS").Value = NewCost
        ' The dataset copy is updated as well, because the tax sum and later saving read
        ' dtsAllTable, not the grid.
        dtsAllTable.Tables(0).Rows(RowIndex)("UnitPriceWithTDS") = NewCost
        dtsAllTable.Tables(0).Rows(RowIndex)("IsReplP1P2") = "false" 'show the price in Replenish.
    End Sub

    ''' <summary>
    ''' Hides both the button and Btn_UpdateItem together.
    ''' </summary>
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs)
        Button1.Visible = False
        Btn_UpdateItem.Visible = False
    End Sub

    ''' <summary>
    ''' Keeps the selected store's value in ReceivedStore, so the field follows every change of
    ''' selection.
    ''' </summary>
    Private Sub cmdReceivedStore_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmdReceivedStore.SelectedIndexChanged
        ReceivedStore = cmdReceivedStore.SelectedValue
    End Sub

    Private Sub TxtSupplier_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSupplier.KeyUp
        ' And binds tighter than Or, so any key other than Shift, Alt or Enter runs the search.
        ' The IsNothing test can make the search run even for those keys.
        If Not e.KeyCode = Keys.Shift And Not e.KeyCode = Keys.ShiftKey And Not e.KeyCode = Keys.Menu And Not e.KeyCode = Keys.Enter Or IsNothing(TxtSupplier) Then
            Dim dt = Supplier.GetSupplierInformations_BySupNm(TxtSupplier.Text)
            ' When no supplier matches, the combo keeps its previous list. When suppliers match,
            ' the lookup is run a second time to bind the combo, which shows names and holds IDs.
            If dt.Tables(0).Rows.Count <> 0 Then
                cmbSuppliersNames.DataSource = POSBuissnes.Supplier.GetSupplierInformations_BySupNm(TxtSupplier.Text).Tables(0)
                cmbSuppliersNames.DisplayMember = "Sup_Name"
                cmbSuppliersNames.ValueMember = "Sup_ID"
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            cmbSuppliersNames.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the text does not raise KeyUp, so the supplier list stays as it was until the next
    ''' keystroke.
    ''' </summary>
    Private Sub But_Search_Click(sender As Object, e As EventArgs) Handles But_Search.Click
        TxtSupplier.Focus()
        TxtSupplier.Text = Nothing
    End Sub

    Private Sub TxtSupplier_TextChanged(sender As Object, e As EventArgs) Handles TxtSupplier.TextChanged

    End Sub

    ''' <summary>
    ''' Each tick advances to the next invoice number, loads it with TimerChangeinv and recomputes
    ''' totals. This continues until TimerIsDone is found true.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Try
            ' TimerIsDoneG is set at the start of every tick and cleared only on the tick that
            ' stops the timer.
            TimerIsDoneG = True
            If TimerIsDone Then
                TimerIsDoneG = False
                Timer1.Stop()
            Else
                ' Timerinv is incremented before display, so the first tick shows the stored
                ' number plus one.
                Timerinv += 1
                txtTransNo.Text = Timerinv
                TimerChangeinv()
                btnTotal_Click(sender, e)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Only starts the timer. The stopping condition is checked in Timer1_Tick.
    ''' </summary>
    Private Sub Btn_Timer_Click(sender As Object, e As EventArgs) Handles Btn_Timer.Click
        Timer1.Start()
    End Sub

End Class
