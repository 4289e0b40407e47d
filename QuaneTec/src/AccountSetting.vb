' Edits the per-branch mapping of ledger accounts and voucher types that the POSBuissnes Account
' class stores. Loading binds the branch list for CompID, fills every account and voucher combo
' from one multi-table DataSet, and, when the selected branch already has a settings row, selects
' its stored values. Changing the branch reloads those values, and saving inserts or updates the
' row for the current branch depending on whether one exists. The insert and update calls take the
' same 22 combo values in the same order, so the combos' SelectedValue ids are what carries data
' from loading to saving.
Imports System.Data.SqlClient
Imports POSBuissnes

Public Class AccountSetting

    Dim result As Integer
    Private _ID As Integer = 0
    Private Sub btnSaveAccInteg_Click(sender As Object, e As EventArgs) Handles btnSaveAccInteg.Click
        ' GetMaxAccount returning zero for the selected branch is taken to mean no saved row, so a
        ' new one is inserted; any other value updates the existing row. The branch id is itself
        ' one of the values passed, so the row saved belongs to whichever branch is selected at
        ' click time.
        If Account.GetMaxAccount(Val(cmd_Branch.SelectedValue)) = 0 Then

            ' Arguments are positional and in the same order as in UpdateAccount below; a new
            ' setting needs the same slot in both calls, a combo bound in FillCombo and a column
            ' read in FillDataAccount.
            result = Account.InsertAccount(cmb_Cash.SelectedValue, Cmb_Sales.SelectedValue, cmb_Purchase.SelectedValue,
                                           Cmb_SaleReturn.SelectedValue, cmb_PurchaseReturn.SelectedValue,
                                           Cmb_Customers.SelectedValue, Cmb_Tax0.SelectedValue, Cmb_Suppliers.SelectedValue,
                                           Cmb_Tax4.SelectedValue, Cmb_Discount.SelectedValue,
                                           Cmb_Tax8.SelectedValue, Cmb_Services.SelectedValue, Cmb_Tax16.SelectedValue, Cmb_Cards.SelectedValue,
                                           Cmb_Vtinv.SelectedValue, CmbVtP.SelectedValue,
                                           CmbVtRinv.SelectedValue, CmbVtRP.SelectedValue, cmd_RecitV.SelectedValue, cmd_Pay.SelectedValue, cmd_Branch.SelectedValue, cmd_OutPurchase.SelectedValue)


        Else
            result = Account.UpdateAccount(cmb_Cash.SelectedValue, Cmb_Sales.SelectedValue, cmb_Purchase.SelectedValue,
                                           Cmb_SaleReturn.SelectedValue, cmb_PurchaseReturn.SelectedValue,
                                           Cmb_Customers.SelectedValue, Cmb_Tax0.SelectedValue, Cmb_Suppliers.SelectedValue,
                                           Cmb_Tax4.SelectedValue, Cmb_Discount.SelectedValue,
                                           Cmb_Tax8.SelectedValue, Cmb_Services.SelectedValue, Cmb_Tax16.SelectedValue, Cmb_Cards.SelectedValue,
                                           Cmb_Vtinv.SelectedValue, CmbVtP.SelectedValue,
                                           CmbVtRinv.SelectedValue, CmbVtRP.SelectedValue, cmd_RecitV.SelectedValue,
                                           cmd_Pay.SelectedValue, Me.cmd_Branch.SelectedValue, Me.cmd_OutPurchase.SelectedValue)

        End If
        ' The modal confirmation appears after either the insert or the update path.
        Dim msg As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
        msg.ShowDialog()

    End Sub

    Private Sub AccountSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        Dim dtBranch As New DataTable
        dtBranch = Branchs.GetAll_BranchsInformations(CompID)
        ' Binding the branch list selects its first row, and that is the branch GetMaxAccount and
        ' FillDataAccount read next.
        cmd_Branch.DataSource = dtBranch
        cmd_Branch.DisplayMember = "BranchNameAr"
        cmd_Branch.ValueMember = "BranchNo"
        ' FillCombo runs on both paths and must come before FillDataAccount, because stored ids
        ' can only be selected once each combo's list is bound.
        If Account.GetMaxAccount(Val(cmd_Branch.SelectedValue)) <> 0 Then
            FillCombo()
            FillDataAccount()
        Else
            FillCombo()

        End If

    End Sub

    Sub FillDataAccount()
        ' Any exception, such as a missing column or a null ID, is swallowed: combos set before
        ' the failing line show the new branch's values, those after it keep their previous ones.
        Try
            Dim dt As DataTable = Account.FillDataAccount(Val(cmd_Branch.SelectedValue))
            ' With no row for the branch nothing is cleared, so after a branch change the combos
            ' still show the previous branch's selections.
            If dt.Rows.Count > 0 Then
                _ID = dt.Rows(0)("ID")
                ' A stored id missing from a combo's list leaves that combo with no selection. The
                ' accounts' ids are text in their lists (Acc_AccountDetail), the voucher types' numbers.
                cmb_Cash.SelectedValue = dt.Rows(0)("CashAccount").ToString
                Cmb_Sales.SelectedValue = dt.Rows(0)("SalesAccount").ToString
                cmb_Purchase.SelectedValue = dt.Rows(0)("PurchaseAccount").ToString
                Cmb_SaleReturn.SelectedValue = dt.Rows(0)("RSalesAccount").ToString
                cmb_PurchaseReturn.SelectedValue = dt.Rows(0)("RPurchaseAccount").ToString
                Cmb_Customers.SelectedValue = dt.Rows(0)("CustomersAccount").ToString
                Cmb_Tax0.SelectedValue = dt.Rows(0)("Tax0").ToString
                Cmb_Suppliers.SelectedValue = dt.Rows(0)("Suppliers").ToString
                Cmb_Tax4.SelectedValue = dt.Rows(0)("Tax4").ToString
                Cmb_Discount.SelectedValue = dt.Rows(0)("Discount").ToString
                Cmb_Tax8.SelectedValue = dt.Rows(0)("Tax8").ToString
                Cmb_Services.SelectedValue = dt.Rows(0)("Services").ToString
                Cmb_Tax16.SelectedValue = dt.Rows(0)("Tax16").ToString
                Cmb_Cards.SelectedValue = dt.Rows(0)("Cards").ToString

                Cmb_Vtinv.SelectedValue = dt.Rows(0)("Vtinv")
                CmbVtP.SelectedValue = dt.Rows(0)("VtP")
                CmbVtRinv.SelectedValue = dt.Rows(0)("VtRinv")
                CmbVtRP.SelectedValue = dt.Rows(0)("VtRP")
                cmd_RecitV.SelectedValue = dt.Rows(0)("VtRecipt")
                cmd_Pay.SelectedValue = dt.Rows(0)("VtPay")
                cmd_OutPurchase.SelectedValue = dt.Rows(0)("OutPurchase")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Sub FillCombo()
        Dim ds As New DataSet()
        ds = Account.GetAllSettingAccount()


        ' DisplayMember and ValueMember are set before DataSource so items show AccountNo and
        ' yield id as soon as the list is bound. Each combo reads a fixed table index of the
        ' DataSet, so the order of result sets from GetAllSettingAccount must not change; for
        ' example purchase returns read table 7 and the tax combos read tables 3, 20, 21 and 22.
        Me.cmb_Cash.DisplayMember = "AccountNo"
        Me.cmb_Cash.ValueMember = "id"
        cmb_Cash.DataSource = ds.Tables(0)

        Me.Cmb_Sales.DisplayMember = "AccountNo"
        Me.Cmb_Sales.ValueMember = "id"
        Me.Cmb_Sales.DataSource = ds.Tables(1)

        Me.cmb_Purchase.DisplayMember = "AccountNo"
        Me.cmb_Purchase.ValueMember = "id"
        Me.cmb_Purchase.DataSource = ds.Tables(2)

        Me.cmb_PurchaseReturn.DisplayMember = "AccountNo"
        Me.cmb_PurchaseReturn.ValueMember = "id"
        Me.cmb_PurchaseReturn.DataSource = ds.Tables(7)

        Me.Cmb_SaleReturn.DisplayMember = "AccountNo"
        Me.Cmb_SaleReturn.ValueMember = "id"
        Me.Cmb_SaleReturn.DataSource = ds.Tables(4)

        Me.Cmb_Customers.DisplayMember = "AccountNo"
        Me.Cmb_Customers.ValueMember = "id"
        Me.Cmb_Customers.DataSource = ds.Tables(5)

        Me.Cmb_Suppliers.DisplayMember = "AccountNo"
        Me.Cmb_Suppliers.ValueMember = "id"
        Me.Cmb_Suppliers.DataSource = ds.Tables(6)
        Dim dt0 As New DataTable
        dt0 = ds.Tables(3)
        Me.Cmb_Tax0.DisplayMember = "AccountNo"
        Me.Cmb_Tax0.ValueMember = "id"
        Me.Cmb_Tax0.DataSource = dt0

        Dim dt4 As New DataTable
        dt4 = ds.Tables(20)
        Me.Cmb_Tax4.DisplayMember = "AccountNo"
        Me.Cmb_Tax4.ValueMember = "id"
        Me.Cmb_Tax4.DataSource = dt4

        Dim dt8 As New DataTable
        dt8 = ds.Tables(21)
        Me.Cmb_Tax8.DisplayMember = "AccountNo"
        Me.Cmb_Tax8.ValueMember = "id"
        Me.Cmb_Tax8.DataSource = dt8

        Dim dt16 As New DataTable
        dt16 = ds.Tables(22)
        Me.Cmb_Tax16.DisplayMember = "AccountNo"
        Me.Cmb_Tax16.ValueMember = "id"
        Me.Cmb_Tax16.DataSource = dt16
        Me.Cmb_Discount.DisplayMember = "AccountNo"
        Me.Cmb_Discount.ValueMember = "id"
        Me.Cmb_Discount.DataSource = ds.Tables(11)

        Me.Cmb_Services.DisplayMember = "AccountNo"
        Me.Cmb_Services.ValueMember = "id"
        Me.Cmb_Services.DataSource = ds.Tables(12)

        Me.Cmb_Cards.DisplayMember = "AccountNo"
        Me.Cmb_Cards.ValueMember = "id"
        Me.Cmb_Cards.DataSource = ds.Tables(13)

        Me.Cmb_Vtinv.DisplayMember = "VoucherNo"
        Me.Cmb_Vtinv.ValueMember = "id"
        Me.Cmb_Vtinv.DataSource = ds.Tables(17)

        Me.CmbVtP.DisplayMember = "VoucherNo"
        Me.CmbVtP.ValueMember = "id"
        Me.CmbVtP.DataSource = ds.Tables(19)

        Me.CmbVtRP.DisplayMember = "VoucherNo"
        Me.CmbVtRP.ValueMember = "id"
        Me.CmbVtRP.DataSource = ds.Tables(18)

        Me.CmbVtRinv.DisplayMember = "VoucherNo"
        Me.CmbVtRinv.ValueMember = "id"
        Me.CmbVtRinv.DataSource = ds.Tables(16)

        Me.cmd_RecitV.DisplayMember = "VoucherNo"
        Me.cmd_RecitV.ValueMember = "id"
        Me.cmd_RecitV.DataSource = ds.Tables(14)

        Me.cmd_Pay.DisplayMember = "VoucherNo"
        Me.cmd_Pay.ValueMember = "id"
        Me.cmd_Pay.DataSource = ds.Tables(15)
        Me.cmd_OutPurchase.DisplayMember = "VoucherNo"
        Me.cmd_OutPurchase.ValueMember = "id"
        ' Table 19 also feeds CmbVtP; binding a copy gives this combo its own list position, since
        ' two combos bound to the same DataTable on one form share a currency manager and would
        ' move each other's selection.
        Me.cmd_OutPurchase.DataSource = ds.Tables(19).Copy

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, not when DataSource is set during
    ''' load, so loading does not trigger an extra FillDataAccount. FillCombo is not rerun because
    ''' its lists come from GetAllSettingAccount, which takes no branch.
    ''' </summary>
    Private Sub cmd_Branch_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmd_Branch.SelectionChangeCommitted
        FillDataAccount()
    End Sub


End Class
