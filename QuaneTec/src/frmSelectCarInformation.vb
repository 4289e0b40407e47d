''' <summary>
''' Dialog that takes a customer ID and car number from its caller through public fields and can
''' open the car query form with them. Both the exit button and the car-information path end the
''' dialog.
''' </summary>
Public Class frmSelectCarInformation
    Public RetVal As Integer
    Public sCarNumber As String
    Public nCustID As Integer

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.DialogResult = DialogResult.OK

    End Sub


    ''' <summary>
    ''' The UI culture is set before InitializeComponent so localized resources load in the chosen
    ''' interface language.
    ''' </summary>
    Public Sub New()

        If InterfaceLanguage = InterfaceArabic Then
            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ar")
        Else
            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        End If
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnRecepitCash_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub btnSelectCarInformations_Click(sender As Object, e As EventArgs) Handles btnSelectCarInformations.Click
        ' The query form runs modally with this dialog's customer and car, is disposed after it
        ' closes, and then this dialog closes too.
        Dim frm As New frmQueryingAboutCar
        frm.nCustID = nCustID
        frm.sCarNumber = sCarNumber
        frm.bCallFromfrmSelectCarInformations = True
        frm.ShowDialog()
        frm.Dispose()
        Me.Close()
    End Sub

    Private Sub btnCamera_Click(sender As Object, e As EventArgs) Handles btnCamera.Click

    End Sub
End Class
