Imports POSBuissnes
''' <summary>
''' Instalments of a credit sale: the rest after the first payment is split into equal monthly
''' instalments from the first date. Save writes the premium and its instalments; with IsDetails
''' the form lists the customer's premiums instead.
''' </summary>
Public Class Frm_Premiums
    Public nCustIDFromSales As Integer = -1
    Public SalePrice As Double = 0
    Public bFromSalesOpen As Boolean = False
    Public IsDetails As Boolean = True

    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub Frm_Premiums_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        cmbCustomer.DataSource = Customer.GetAll_CustomerInformations(CompID, LocalBranchNo).Tables(0)
        cmbCustomer.DisplayMember = "Cust_Name"
        cmbCustomer.ValueMember = "Cust_ID"
        If nCustIDFromSales <> -1 Then cmbCustomer.SelectedValue = nCustIDFromSales
        cmbCustomer.Enabled = Not bFromSalesOpen
        ' A sale hands its price in; from the menu the total is typed.
        txtSalePrice.ReadOnly = bFromSalesOpen
        txtSalePrice.Text = SalePrice
        txtFirstPaid.Text = "0"
        txtPremiumCounts.Text = "1"
        btn_Save.Enabled = Not IsDetails
        FillPremiums()
        CalculatePremium()
    End Sub

    ''' <summary>
    ''' The statement lists the premiums of the chosen customer.
    ''' </summary>
    Private Sub FillPremiums() Handles cmbCustomer.SelectionChangeCommitted
        If IsDetails AndAlso cmbCustomer.SelectedValue IsNot Nothing Then
            gvPremiums.DataSource = Premiums._GetMasterPremiums(cmbCustomer.SelectedValue, Date.MinValue, Date.Now)
        End If
    End Sub

    Private Function PremiumValue() As Double
        If Val(txtPremiumCounts.Text) < 1 Then Return 0
        Return Math.Round((Val(txtSalePrice.Text) - Val(txtFirstPaid.Text)) / Int(Val(txtPremiumCounts.Text)), 3)
    End Function

    Private Sub CalculatePremium() Handles txtSalePrice.TextChanged, txtFirstPaid.TextChanged, txtPremiumCounts.TextChanged
        txtPremiumValue.Text = PremiumValue()
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Dim Counts As Integer = Int(Val(txtPremiumCounts.Text))
        If cmbCustomer.SelectedValue Is Nothing OrElse Counts < 1 OrElse PremiumValue() <= 0 Then
            Dim msg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If
        Dim MasterID As Integer = Premiums._MasterInsert(cmbCustomer.SelectedValue, dtpPremiumDate.Value, Val(txtFirstPaid.Text), Val(txtFirstPaid.Text), Counts, PremiumValue(), "")
        For i As Integer = 0 To Counts - 1
            Premiums._SlaveInsert(MasterID, dtpPremiumDate.Value.AddMonths(i), PremiumValue(), 0)
        Next
        ' A sale's dialog returns OK; opened from the menu, the window closes once the plan is saved.
        If Modal Then DialogResult = DialogResult.OK Else Close()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
