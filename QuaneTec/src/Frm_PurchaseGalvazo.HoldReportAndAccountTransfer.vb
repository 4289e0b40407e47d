' Handles the purchase form's keyboard shortcuts, prints a held purchase, posts a saved purchase
' to the accounts database, fills the payment type combobox and opens a payment voucher.
' TransferToAccount runs after a purchase is saved. It reads txtTransNo and writes its result
' messages to lblChangeValue and lblChange. loadFrmPaymentVoucher reads the V_ fields, which are
' filled elsewhere in the class, and clears them after use. The day-count and barcode handlers
' only change how keys behave in those boxes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSBuissnes
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.IO.IsolatedStorage
Imports System.Security.Cryptography
Imports System.Drawing
Imports ValroNex

Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

#Region "TransferToAccount"


#End Region


#Region "Key shortcut"

    ''' <summary>
    ''' Keystrokes build up in keyDownStrting. Backspace empties it and F5 runs the total instead of
    ''' adding a character. When the trimmed buffer equals "MASSPOS", Btn_Timer is shown, and it
    ''' stays visible after later keys change the buffer.
    ''' </summary>
    Private Sub btn_Save_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_Save.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        ElseIf e.KeyCode = Keys.F5 Then
            btnTotal_Click(sender, e)
        Else
            ' Convert.ToChar on a key code gives the uppercase letter for letter keys, so typed
            ' letters match the uppercase target whatever the Shift state.
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If

        If keyDownStrting.Trim = "MASSPOS" Then
            Btn_Timer.Visible = True
        End If

    End Sub

    Private Sub PrintHoldReport()
        ' HoldNumber selects which held purchase is read, and the returned table feeds the
        ' purchase report builder.
        Dim HoldsDT = POSBuissnes.Hold_Table.PrintHold(HoldNumber)

        Dim frmr As New frmCrystal_ReportsViewer
        frmr.r = PrintCrystalReport.FillTheCrystal_PurchaseRpt(HoldsDT)
        ' ShowDialog blocks until the viewer closes, so Dispose runs only after the user is done
        ' with the report.
        frmr.ShowDialog()
        frmr.Dispose()
    End Sub

#End Region

#Region "Key shortcut"

    Private Sub cmbStore_KeyDown(sender As Object, e As KeyEventArgs) Handles Num_DayCount.KeyDown
        ' Key code 13 is Enter, which is turned into a Tab so focus moves to the next control.
        If e.KeyCode = 13 Then
            SendKeys.Send("{TAB}")

        End If

    End Sub

#End Region

#Region "Transfer to Account"

    ''' <summary>
    ''' Nothing is posted unless the dbaccname setting is non-empty. Status 1 posts a voucher.
    ''' Status 5 removes existing account entries and then reposts through SaveRPurchaseInv. Any
    ''' other status changes nothing in that branch.
    ''' </summary>
    Private Function TransferToAccount(AddNewRecord, Purchase_Status_No) As Boolean
        If My.Settings.dbaccname <> "" Then

            If Purchase_Status_No = 1 Then

                Dim mocktran As New ValroNex.Transaction(ConnectionString, ConnectionStringAccount)

                ' The voucher is keyed by the transaction number shown in txtTransNo, together
                ' with the company and local branch.
                mocktran.TransactionVoucher(txtTransNo.Text, CompID, LocalBranchNo)
                If AddNewRecord Then
                    'لو مش بتعدل مش هيعمل
                    lblChangeValue.Visible = True
                    mess = SharedFunction.ChangeMessages("AddTransAccDone")
                    lblChangeValue.Text = mess
                End If

                ' The success text replaces the label only when the account connection test
                ' passes. Otherwise the label keeps whatever was set above.
                If POSBuissnes.Account.TestConn() Then

                    Dim TransferToAcc As Boolean

                    TransferToAcc = True
                    If AddNewRecord Then
                        mess = SharedFunction.ChangeMessages("AddTransAccDone")
                    Else
                        mess = SharedFunction.ChangeMessages("UpdaUpdateTransAccDone")
                    End If
                    lblChangeValue.Visible = True
                    lblChangeValue.Text = "تمت بنجاح" & vbNewLine & mess

                End If

                lblChange.Text = SharedFunction.ChangeMessages("TranNo") & " " & txtTransNo.Text

                dtsAllTable.Tables(0).Clear()
            ElseIf Purchase_Status_No = 5 Then
                If POSBuissnes.Account.TestConn() Then
                    ' The VtRP value is read from the first row returned for 1, so that call must
                    ' return at least one row or Rows(0) fails.
                    Dim AccTable As DataTable = POSBuissnes.Account.FillDataAccount(1)

                    If POSBuissnes.AccountNew.DeleteAccount(txtTransNo.Text, AccTable.Rows(0).Item("VtRP")) Then
                        ' The purchase transaction link is deleted only when deleting the account
                        ' entries succeeded.
                        POSBuissnes.Account.DeletPurchaseTrans(txtTransNo.Text)
                    End If

                    ' The repost runs whether or not the deletion above succeeded.
                    Dim TransferToAcc = SaveRPurchaseInv()
                    If TransferToAcc = True Then
                        If AddNewRecord Then
                            mess = SharedFunction.ChangeMessages("AddTransAccDone")
                        Else
                            mess = SharedFunction.ChangeMessages("UpdaUpdateTransAccDone")
                        End If
                        lblChangeValue.Visible = True
                        lblChangeValue.Text = "تمت بنجاح" & vbNewLine & mess
                    Else
                        ' On a failed transfer, the message says the purchase was saved but not
                        ' transferred to the accounts.
                        If AddNewRecord Then
                            mess = SharedFunction.ChangeMessages("AddPurDone")
                            mess &= vbNewLine & SharedFunction.ChangeMessages("NoTranAccDone") & vbNewLine
                        Else
                            mess = SharedFunction.ChangeMessages("UpdatePurDone")
                            mess &= vbNewLine & SharedFunction.ChangeMessages("NoTranAccDone") & vbNewLine
                        End If
                        lblChangeValue.Text = mess
                    End If


                End If


                lblChange.Text = SharedFunction.ChangeMessages("TranNo") & " " & txtTransNo.Text

                dtsAllTable.Tables(0).Clear()

            End If
        Else

            ' With no accounts database configured, only the purchase save result is reported.
            If AddNewRecord Then
                lblChangeValue.Visible = True
                mess = SharedFunction.ChangeMessages("AddPurDone")
                lblChangeValue.Text = mess
            Else
                lblChangeValue.Visible = True
                mess = SharedFunction.ChangeMessages("NoAddPurDone")
                lblChangeValue.Text = mess
            End If
        End If

    End Function

#End Region

    Private Sub tbBarCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbBarCode.KeyPress

        If e.KeyChar = "+" Or e.KeyChar = "-" Or e.KeyChar = "/" Then
            ' Setting KeyChar to ChrW(0) swallows +, - and /, so they never reach the barcode
            ' text.
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub cmbSuppliersNames_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSuppliersNames.SelectedIndexChanged


    End Sub

    Private Sub txtTransNo_TextChanged(sender As Object, e As EventArgs) Handles txtTransNo.TextChanged
    End Sub

    Private Sub lblTaxValue_Click(sender As Object, e As EventArgs) Handles lblTaxValue.Click
    End Sub

    Private Sub lblTotal_Click(sender As Object, e As EventArgs) Handles lblTotal.Click
    End Sub

    Private Sub txtBonus_TextChanged(sender As Object, e As EventArgs) Handles txtBonus.TextChanged


    End Sub

    Private Sub btn_KeyBoard1_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard1.Click
        ' If oskProcess is nothing or already exited..
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            ' make sure it is closed
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If
            ' start a new one
            oskProcess = Process.Start("osk")
        End If

    End Sub

    'Filling Payment combobox
    Public Sub Fill_CmbPayType()
        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Name", GetType(String))

        dt.Rows.Add(1, ChangeMessages("Credit"))
        dt.Rows.Add(2, ChangeMessages("Cash"))
        ' ValueMember and DisplayMember are set before DataSource, so the binding uses them as
        ' soon as it attaches.
        cmbPayType.ValueMember = "ID"
        cmbPayType.DisplayMember = "Name"
        cmbPayType.DataSource = dt
    End Sub

    Private Sub loadFrmPaymentVoucher()
        ' Index 0 is the first row added, Credit with ID 1. A voucher opens only when printing is
        ' checked and Credit is selected.
        If Cb_CheckPrint.Checked And cmbPayType.SelectedIndex = 0 Then
            ' The net amount is formatted to three decimals, for example 12.5 becomes "12.500".
            Dim frm As New frm_PaymentVoucher(V_TransNo, V_SupplierNo, V_SupplierInvNo, V_DateDayCount, V_Net.ToString("0.000"))
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing
            ' Both branches clear the V_ fields, so the next save starts without stale values.
            V_TransNo = 0
            V_SupplierNo = 0
            V_SupplierInvNo = 0
            V_DateDayCount = ""
            V_Net = 0
            frm = Nothing
        Else
            V_TransNo = 0
            V_SupplierNo = 0
            V_SupplierInvNo = 0
            V_DateDayCount = Nothing
            V_Net = 0
        End If
    End Sub

    ''' <summary>
    ''' none = 0 is the default value of a SortedBy variable that has not been assigned.
    ''' </summary>
    Public Enum SortedBy As Integer
        none = 0
        Cost = 1
        Qty = 2
        Count = 3
    End Enum
End Class
