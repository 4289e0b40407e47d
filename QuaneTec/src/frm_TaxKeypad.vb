''' <summary>
''' A modal keypad that returns a tax percentage. Each of four buttons stores 0, 4, 8 or 16 in the
''' public TaxPer field, converted to a String, and closes the dialog with OK. Callers should read
''' TaxPer only after an OK result.
''' </summary>
Public Class frm_TaxKeypad
    Public TaxPer As String
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmTaxKeypad_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub btnTaxPer0_Click(sender As Object, e As EventArgs) Handles btnTaxPer0.Click
        TaxPer = 0
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnTaxPer4_Click(sender As Object, e As EventArgs) Handles btnTaxPer4.Click
        TaxPer = 4
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnTaxPer8_Click(sender As Object, e As EventArgs) Handles btnTaxPer8.Click
        TaxPer = 8
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnTaxPer16_Click(sender As Object, e As EventArgs) Handles btnTaxPer16.Click
        TaxPer = 16
        DialogResult = DialogResult.OK
    End Sub
End Class
