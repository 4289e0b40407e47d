Imports POSBuissnes
''' <summary>
''' Shows the name and price of the item whose barcode is scanned or typed (Enter).
''' </summary>
Public Class Frm_PriceChecker
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub Frm_PriceChecker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
    End Sub

    Private Sub tbBarCode_KeyDown(sender As Object, e As KeyEventArgs) Handles tbBarCode.KeyDown
        ' Only Enter with a non-blank barcode runs a lookup; other keys just type into the box.
        If e.KeyCode <> Keys.Enter OrElse tbBarCode.Text.Trim = "" Then Exit Sub
        ' The first matching row supplies the name and the first price column.
        Dim dtProduct As DataTable = Rest.dtGetItemByBarcodeForReader(tbBarCode.Text.Trim, False, CompID, LocalBranchNo)
        If dtProduct.Rows.Count > 0 Then
            txtItemName.Text = dtProduct.Rows(0)("P_ADesc").ToString
            txtPrice.Text = dtProduct.Rows(0)("P_Price1").ToString
        Else
            ' With no match, the name box shows a message and the price is blanked so an old price
            ' does not linger.
            txtItemName.Text = ChangeMessages("NoItemForThisNumber")
            txtPrice.Text = ""
        End If
        ' Selecting the text lets the next scan replace this barcode rather than append to it.
        tbBarCode.SelectAll()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
