Imports POSBuissnes
''' <summary>
''' Shows the lines of one invoice.
''' </summary>
Public Class frm_SelectedInvoice
    ''' <summary>
    ''' Kept as it was given and passed unchanged to the data layer on load.
    ''' </summary>
    Dim InvoiceNo As Object

    Public Sub New(ByVal InvoiceNo As Object)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        Me.InvoiceNo = InvoiceNo
    End Sub

    Private Sub frmSelectedInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        gvInvoice.DataSource = ReceiptVoucher.ReturnData_frmSelectedInvoice(InvoiceNo)
        ' The grid is translated after binding, once the columns made from the data exist.
        ChangeLanguageGrid(gvInvoice)
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
