''' <summary>
''' The serial numbers of one item: typed or scanned into the list (Enter), up to QtyVoutcher of
''' them when it is not 0. Save leaves them in serialArrFinal (Prodect, SerialNumber) and sets
''' tran to 1.
''' </summary>
Public Class Frm_Seiral
    Public ProdectToSerial As String = ""
    Public QtyVoutcher As Integer = 0
    Public tran As Integer = 0
    Public serialArrFinal As DataTable

    Public Sub New(ByVal Barcode As String, ByVal dtSerials As DataTable)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        ProdectToSerial = Barcode
        serialArrFinal = dtSerials.Copy()
    End Sub

    Private Sub Frm_Seiral_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        gvSerial.DataSource = serialArrFinal
    End Sub

    Private Sub txtSerial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSerial.KeyDown
        If e.KeyCode <> Keys.Enter OrElse txtSerial.Text.Trim = "" Then Exit Sub
        If QtyVoutcher <> 0 AndAlso serialArrFinal.Rows.Count >= QtyVoutcher Then Exit Sub
        If serialArrFinal.Select("SerialNumber = '" & txtSerial.Text.Trim.Replace("'", "''") & "'").Length = 0 Then
            serialArrFinal.Rows.Add(ProdectToSerial, txtSerial.Text.Trim)
        End If
        txtSerial.Clear()
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        tran = 1
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
