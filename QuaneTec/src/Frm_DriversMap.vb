''' <summary>
''' The delivery address for the driver. No map service is called: the address is shown as it
''' was entered.
''' </summary>
Public Class Frm_DriversMap
    Public Address As String = ""

    Private Sub Frm_DriversMap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtAddress.Text = Address
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
