Imports POSBuissnes
''' <summary>
''' Payment voucher for a supplier's credit purchase: the purchase screen opens it with the
''' purchase, the supplier, the due date and the net; Save writes the voucher, by cheque when a
''' cheque number is given (type 2), else in cash (type 1).
''' </summary>
Public Class frm_PaymentVoucher
    Dim nSupplierNo As Integer
    Dim sDueDate As String

    Public Sub New(ByVal TransNo As Integer, ByVal SupplierNo As Integer, ByVal SupplierInvNo As String, ByVal DateDayCount As String, ByVal NetValue As String)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        nSupplierNo = SupplierNo
        sDueDate = DateDayCount
        txtValue.Text = NetValue
        If TransNo > 0 Then txtStatment.Text = TransNo & " / " & SupplierInvNo
    End Sub

    Private Sub frmPaymentVoucher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        cmbSupplier.DataSource = Supplier.GetAll_SupplierInformations("").Tables(0)
        cmbSupplier.DisplayMember = "Sup_Name"
        cmbSupplier.ValueMember = "Sup_ID"
        cmbSupplier.SelectedValue = nSupplierNo
        txtPaymentVouchNo.Text = PaymentVoucher.GetLastSrl_PaymentVoucher(False) + 1
        dtpDate.Value = Date.Now
        If IsDate(sDueDate) Then dtpCheckDate.Value = CDate(sDueDate)
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If cmbSupplier.SelectedValue Is Nothing OrElse Val(txtValue.Text) <= 0 Then
            Dim msg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If
        Dim PymntType As Integer = If(txtCheckNo.Text.Trim = "", 1, 2)
        ' The voucher's date is its day alone (its time is Pymnt_Time): the supplier's statement
        ' lists a period's vouchers up to its last day's midnight.
        PaymentVoucher.AddPymntVouch(Val(txtPaymentVouchNo.Text), dtpDate.Value.Date, cmbSupplier.SelectedValue, Val(txtValue.Text), txtStatment.Text, PymntType, 0, 0, txtCheckNo.Text.Trim, dtpCheckDate.Value, False, False, True, Date.Now, My.Settings.UserId)
        ' The purchase screen's dialog closes; the menu's window confirms and goes on to the next
        ' number.
        If Modal Then
            DialogResult = DialogResult.OK
            Exit Sub
        End If
        Call New frm_Msg(ChangeMessages("SavedSuccessfully"), False, 0).ShowDialog()
        txtPaymentVouchNo.Text = PaymentVoucher.GetLastSrl_PaymentVoucher(False) + 1
        txtValue.Clear()
        txtStatment.Clear()
        txtCheckNo.Clear()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
