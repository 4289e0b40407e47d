Imports POSBuissnes
''' <summary>
''' Receipt voucher: money received in cash from a customer. Save writes the Receipt_Vouchers
''' row and prints it; the tree lists the saved vouchers.
''' </summary>
Public Class frm_ReceiptVoucher
    ''' <summary>
    ''' Opened from a sale or an invoice list: the customer is preset and the form closes after the
    ''' save.
    ''' </summary>
    Public bFromSalesOpen As Boolean = False
    Public nCustIDFromSales As Integer = -1
    ''' <summary>
    ''' Set with txtReceiptVouchNo by a caller that shows one saved voucher.
    ''' </summary>
    Public ISSelectByID As Boolean = False

    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmReceiptVoucher_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        cmbCustomer.DataSource = ReceiptVoucher.GetCustomers()
        cmbCustomer.DisplayMember = "Cust_Name"
        cmbCustomer.ValueMember = "Cust_ID"
        FillTree()
        If ISSelectByID Then
            ShowVoucher(Val(txtReceiptVouchNo.Text))
        Else
            NewVoucher()
        End If
    End Sub

    Private Sub FillTree()
        TreeRecVouch.Nodes.Clear()
        Dim dt As DataTable = ReceiptVoucher.GetAllRecVouchInfo()
        For Each row As DataRow In dt.Rows
            Dim node As New TreeNode(row("Receipt_Voucher_ID") & " - " & row("RecVouchDate") & " - " & row("Receipt_Voucher_Val"))
            node.Tag = row("Receipt_Voucher_ID")
            TreeRecVouch.Nodes.Add(node)
        Next
    End Sub

    ''' <summary>
    ''' Clears the fields for the next voucher number. A rental installment (VoucherType 1) fills
    ''' in its value and its customer.
    ''' </summary>
    Private Sub NewVoucher()
        txtReceiptVouchNo.Text = ReceiptVoucher.SelectLastSrl_ReceiptVouch() + 1
        dtpDate.Value = Date.Now
        txtValue.Text = ""
        txtStatment.Text = ""
        If nCustIDFromSales <> -1 Then cmbCustomer.SelectedValue = nCustIDFromSales
        If VoucherType = 1 Then txtValue.Text = VoucherValue : cmbCustomer.SelectedValue = VoucherCustommerNo
        txtValue.ReadOnly = False
        btn_Save.Enabled = True
    End Sub

    Private Sub ShowVoucher(ByVal ID As Integer)
        Dim dt As DataTable = ReceiptVoucher.getReceiptVoucherDataByID(ID)
        If dt.Rows.Count = 0 Then Exit Sub
        txtReceiptVouchNo.Text = ID
        dtpDate.Value = dt.Rows(0)("RecVouchDate")
        cmbCustomer.SelectedValue = dt.Rows(0)("Receipt_From")
        txtValue.Text = dt.Rows(0)("Receipt_Voucher_Val")
        txtStatment.Text = dt.Rows(0)("Statment").ToString
        txtValue.ReadOnly = True
        btn_Save.Enabled = False
    End Sub

    Private Sub TreeRecVouch_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeRecVouch.AfterSelect
        ShowVoucher(e.Node.Tag)
    End Sub

    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        NewVoucher()
    End Sub

    ''' <summary>
    ''' Saves a cash voucher (type 1), marks a rental installment paid, and prints the voucher.
    ''' </summary>
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If cmbCustomer.SelectedValue Is Nothing OrElse Val(txtValue.Text) <= 0 Then
            Dim msg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If
        Dim ID As Integer = Val(txtReceiptVouchNo.Text)
        Dim oVoucher As New ReceiptVoucher
        oVoucher.AddReceiptVoucher(ID, dtpDate.Value, cmbCustomer.SelectedValue, Val(txtValue.Text), txtStatment.Text, 1, 0, 0, "", dtpDate.Value, False, False, True, True, CSModule.GetPos, My.Settings.UserId, False)
        If VoucherType = 1 Then
            Customer.UpdateCustomerPayment(VoucherID, VoucherValue, VoucherNo, Voucherdate, 1, CompID, LocalBranchNo)
        End If
        Try
            PrintCrystalReport.PrintReceiptVoucherByID(ID, txtStatment.Text, "", cmbCustomer.Text, False, 0)
        Catch ex As Exception
        End Try
        If bFromSalesOpen Then
            DialogResult = DialogResult.OK
            Exit Sub
        End If
        FillTree()
        NewVoucher()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
