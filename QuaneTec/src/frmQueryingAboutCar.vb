Imports POSBuissnes
''' <summary>
''' The service history of one customer's car (the items fitted, their validity and the odometer).
''' </summary>
Public Class frmQueryingAboutCar
    Public nCustID As Integer
    Public sCarNumber As String = ""
    Public bCallFromfrmSelectCarInformations As Boolean = False

    Private Sub frmQueryingAboutCar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        gvCarInformation.DataSource = CustomerCars.SelectAll_CustomerCarsInfo_ByCustID(nCustID, sCarNumber, 0)
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
