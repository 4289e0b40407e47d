''' <summary>
''' Offers to renew a customer's card for one year, with the outcome reported through two public
''' flags that the caller reads after the form closes. The OK button passes the constructor-supplied
''' customer ID to the business layer's renewal call. Success confirms, sets ReNewed and closes.
''' Failure shows a notice and leaves the form open. The No button sets ReturnCash and closes
''' instead.
''' </summary>
Public Class Frm_RenewCustCard
#Region " Variables & Properties "
    Dim CustID As Integer = 0
    ''' <summary>
    ''' Only the No button sets this, so after closing it is True only when the user declined
    ''' renewal.
    ''' </summary>
    Public ReturnCash As Boolean = False
    Public ReNewed As Boolean = False
#End Region
#Region " Sub New & Form Events "
    Public Sub New(Cust_ID As Integer)
        InitializeComponent()
        CustID = Cust_ID
    End Sub

    Private Sub Frm_RenewCustCard_BindingContextChanged(sender As Object, e As EventArgs) Handles Me.BindingContextChanged
    End Sub

    Private Sub Frm_RenewCustCard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SharedFunction.ChangeLanguage(Me)
    End Sub
#End Region
#Region " Buttons Actions "
    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_OkRenew.Click
        Call AddCardOneYear()
    End Sub
    Private Sub AddCardOneYear()
        Dim Yes As Boolean = False

        ' The form closes only when this returns True, so a failed renewal leaves the user on the
        ' form to retry or decline.
        Yes = POSBuissnes.Customer.AddCardOneYear(CustID)
        If Yes Then
            Dim msg1 As New frm_Msg(SharedFunction.ChangeMessages("CardReNewd"), 0, 0)
            msg1.ShowDialog()
            ReNewed = True
            Me.Close()
        Else
            lbl_CardNoRenewed.Visible = True
            ReNewed = False
        End If

    End Sub

    Private Sub btn_No_Click(sender As Object, e As EventArgs) Handles btn_NoRenew.Click
        ReturnCash = True
        Me.Close()
    End Sub
#End Region

End Class
