Imports System.IO
Imports QuaneTec

' The sales screen, created as the main window's Invoice button creates it and shown modeless.
<Collection("WizardDatabase")>
Public Class QuaneTecFrontOfficeTests
    Public Sub New(db As WizardDatabase)
        Directory.SetCurrentDirectory(db.Folder)
    End Sub

    <Fact>
    Public Sub NumberButtonsTypeTheQuantityOfTheNextItem()
        Screens.OnSta(Sub()
                          Using frm As New frmFrontOffice
                              frm.Show()
                              frm.btn_Two.PerformClick()
                              frm.btn_Five.PerformClick()
                              Assert.Equal("25", frm.lblQtyInBuffer.Text)
                          End Using
                      End Sub)
    End Sub
End Class
