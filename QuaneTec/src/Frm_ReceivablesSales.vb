''' <summary>
''' Asks how a credit sale is settled: Yes opens a receipt voucher, No the customer's credit.
''' </summary>
Public Class Frm_ReceivablesSales
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub Frm_ReceivablesSales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
    End Sub

    Private Sub btn_ReceiptVoucher_Click(sender As Object, e As EventArgs) Handles btn_ReceiptVoucher.Click
        DialogResult = DialogResult.Yes
    End Sub

    Private Sub btn_CreditCustomer_Click(sender As Object, e As EventArgs) Handles btn_CreditCustomer.Click
        DialogResult = DialogResult.No
    End Sub
End Class
